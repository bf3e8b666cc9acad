#!/usr/bin/env bash
# Starts PelviVia as its users do, under Mono in a virtual display, with the PLC stand-in on 127.0.0.1.
# Builds first when needed and installs what a fresh Debian machine lacks (see test.sh).
#   bash start.sh          the program in Xvfb (set DISPLAY to use a real display instead)
#   bash start.sh --check  starts it, waits for the home page, closes it; fails on an unhandled exception
set -euo pipefail
cd "$(dirname "$0")"
bash test.sh --install-only
export MONO_IOMAP=all
# The stand-ins' settings: PLC scan, e-mail and update checks reach only this machine.
export MULTIPORT_SCAN_HOSTS=${MULTIPORT_SCAN_HOSTS:-127.0.0.1}
export EASENDMAIL_SMTP=${EASENDMAIL_SMTP:-127.0.0.1:2525}
export UPDATECONTROLLER_LOCATION=${UPDATECONTROLLER_LOCATION:-http://127.0.0.1:2526/}
[ -f 003_PelviVia/src/bin/Debug/net48/PelviVia.exe ] || dotnet build PelviVia.sln -nologo -v q
mono stubs/PlcStandIn/bin/Debug/net48/PlcStandIn.exe 5000 > /tmp/plcstandin.log 2>&1 &
plc=$!
trap 'kill $plc 2>/dev/null' EXIT
# Points the program's Comm setting at the stand-in through the user.config My.Settings reads
# (Mono keeps it under a folder named after the SHA-1 of the program's file URL). Mono's settings
# Save writes the settings still at their defaults as empty values: those are dropped, so the
# shipped defaults apply again and what the user changed is kept.
exe=$PWD/003_PelviVia/src/bin/Debug/net48/PelviVia.exe
cfg="${XDG_DATA_HOME:-$HOME/.local/share}/PelviVia/PelviVia.exe_Url_$(printf 'file://%s' "$exe" | sha1sum | cut -c1-40)"
mkdir -p "$cfg"
[ -f "$cfg/user.config" ] || cat > "$cfg/user.config" <<'XML'
<?xml version="1.0" encoding="utf-8"?>
<configuration>
  <configSections>
    <sectionGroup name="userSettings" type="System.Configuration.UserSettingsGroup, System, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089">
      <section name="PelviVia.My.MySettings" type="System.Configuration.ClientSettingsSection, System, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089" requirePermission="false" />
    </sectionGroup>
  </configSections>
  <userSettings>
    <PelviVia.My.MySettings>
    </PelviVia.My.MySettings>
  </userSettings>
</configuration>
XML
perl -0pi -e 's#\s*<setting name="[^"]*" serializeAs="String">\s*<value>\s*</value>\s*</setting>##g;
  s#\s*<setting name="(Comm|VersionUpgrade)" serializeAs="String">.*?</setting>##gs;
  s#<PelviVia.My.MySettings>#<PelviVia.My.MySettings>\n      <setting name="Comm" serializeAs="String"><value>127.0.0.1</value></setting>\n      <setting name="VersionUpgrade" serializeAs="String"><value>False</value></setting>#' "$cfg/user.config"
if [ "${1:-}" != "--check" ]; then
  if [ -n "${DISPLAY:-}" ]; then mono "$exe"; else xvfb-run -a -s "-screen 0 1366x768x24" mono "$exe"; fi
  exit
fi
xvfb-run -a -s "-screen 0 1366x768x24" bash -c '
  mono "$0" > /tmp/pelvivia.log 2>&1 & app=$!
  # pMain is the page that shows the "Set Up for:" caption.
  timeout 90 xdotool search --sync --onlyvisible --name "^Set Up for:$" > /dev/null || true
  sleep 5
  names=$(for w in $(xdotool search --onlyvisible --name ""); do xdotool getwindowname $w; done)
  alive=$(kill -0 $app 2>/dev/null && echo yes || echo no)
  kill $app 2>/dev/null; wait $app 2>/dev/null || true
  cat /tmp/pelvivia.log
  [ $alive = yes ] || { echo "start check: the program ended"; exit 1; }
  grep -qx "Set Up for:" <<< "$names" || { echo "start check: pMain did not show"; exit 1; }
  ! grep -qi "exception" /tmp/pelvivia.log - <<< "$names" || { echo "start check: unhandled exception"; exit 1; }
  echo "start check: mMain showed pMain"' "$exe"
