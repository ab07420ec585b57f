#!/usr/bin/env bash
# Builds the program and starts it (under Xvfb when no display is set) with the stand-ins it needs:
# printer, mail server, SQL Server with the sample company.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build AccWin.sln -nologo -v q -clp:ErrorsOnly
bash stubs/Printer/start.sh
bash stubs/Smtp/start.sh start
bash stubs/SqlServer/start.sh start
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then
  mono bin/AccWin.exe
else
  xvfb-run -a -s "-screen 0 1280x800x24" mono bin/AccWin.exe
fi
