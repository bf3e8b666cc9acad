#!/usr/bin/env bash
# Shows one of each control of the two control libraries (004, 005) in one form, under Mono in Xvfb as
# start.sh runs the program (with DISPLAY set, on that display instead). Builds first when needed.
set -euo pipefail
cd "$(dirname "$0")/.."
bash test.sh --install-only
exe=examples/ControlsGallery/bin/Debug/net48/ControlsGallery.exe
[ -f $exe ] || dotnet build examples/ControlsGallery -nologo -v q
if [ -n "${DISPLAY:-}" ]; then mono $exe; else xvfb-run -a -s "-screen 0 1366x900x24" mono $exe; fi
