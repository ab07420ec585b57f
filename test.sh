#!/usr/bin/env bash
# Builds everything and runs the tests under Mono and Xvfb, against the SQL Server stand-in.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build AccWin.sln -nologo -v q -clp:ErrorsOnly
bash stubs/Printer/start.sh
if [ -f stubs/SqlServer/start.sh ]; then
  bash stubs/SqlServer/start.sh start
  trap 'bash stubs/SqlServer/start.sh stop' EXIT
fi
runner=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
export MONO_IOMAP=all
dlls=()
for proj in tests/*/*.??proj; do dlls+=("bin/$(basename "${proj%.*}").dll"); done
xvfb-run -a -s "-screen 0 1280x800x24" mono "$runner" "${dlls[@]}" -parallel none -noshadow
