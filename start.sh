#!/usr/bin/env bash
# Builds the program and starts it under Xvfb (or on the present display) with the stand-ins it needs.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build AccWin.sln -nologo -v q -clp:ErrorsOnly
bash stubs/Printer/start.sh
if [ -f stubs/SqlServer/start.sh ]; then
  bash stubs/SqlServer/start.sh start
fi
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then
  mono bin/AccWin.exe
else
  xvfb-run -a -s "-screen 0 1280x800x24" mono bin/AccWin.exe
fi
