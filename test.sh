#!/usr/bin/env bash
# Builds every part of the solution and runs all tests under Mono in a virtual display.
# Installs what a fresh Debian machine lacks first (Mono, Xvfb, socat for the pseudo-terminal tests).
set -euo pipefail
cd "$(dirname "$0")"
need=""
for p in mono-complete xvfb xauth socat fonts-dejavu-core xdotool; do
  dpkg -s "$p" >/dev/null 2>&1 || need="$need $p"
done
if [ -n "$need" ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need >/dev/null
fi
[ "${1:-}" = "--install-only" ] && exit 0
# One virtual display for the whole run (a test project started under a second xvfb-run once found no display).
[ -n "${TEST_SH_XVFB:-}" ] || TEST_SH_XVFB=1 exec xvfb-run -a bash ./test.sh "$@"
export MONO_IOMAP=all MULTIPORT_SCAN_HOSTS=127.0.0.1 UPDATECONTROLLER_LOCATION=http://127.0.0.1:2526/
dotnet build PelviVia.sln -nologo -v q
# Mono's settings Save writes the settings still at their defaults as empty values into the test host's
# user.config: each run starts from the shipped settings again.
rm -rf "${XDG_DATA_HOME:-$HOME/.local/share}/Mono development team"/VBTests_*
passed=0; failed=0; rc=0
for t in tests/WidgetsTests tests/VBTests; do
  out=$(timeout 1800 dotnet test "$t" --no-build -nologo 2>&1) || rc=1
  echo "$out"
  p=$(echo "$out" | sed -n 's/.*Passed: *\([0-9]*\).*/\1/p' | tail -1); f=$(echo "$out" | sed -n 's/.*Failed: *\([0-9]*\),.*/\1/p' | tail -1)
  passed=$((passed + ${p:-0})); failed=$((failed + ${f:-0}))
done
echo "$passed passed, $failed failed"
exit $rc
