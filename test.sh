#!/usr/bin/env bash
# Builds everything and runs the tests under Mono and Xvfb, with the stand-ins they need
# (printer, mail server, SQL Server with the sample company).
set -euo pipefail
cd "$(dirname "$0")"
dotnet build AccWin.sln -nologo -v q -clp:ErrorsOnly
bash stubs/Printer/start.sh
bash stubs/Smtp/start.sh start
bash stubs/SqlServer/start.sh start
# The printer and the mail server stay up: they are shared by every run on this machine.
trap 'bash stubs/SqlServer/start.sh stop' EXIT
tools=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472)
export MONO_IOMAP=all
# One runner process an assembly, without app domains: Mono's Windows Forms keeps one per process.
# So that the process reads the assembly's settings (its mail server), each assembly gets a copy of the
# runner whose .config is the assembly's .config.
rc=0
for proj in tests/*/*.??proj; do
  name=$(basename "${proj%.*}") && runner=bin/xunit/$name
  mkdir -p "$runner" && cp "$tools"/* "$runner"/
  [ ! -f "bin/$name.dll.config" ] || cp "bin/$name.dll.config" "$runner/xunit.console.exe.config"
  xvfb-run -a -s "-screen 0 1280x800x24" mono "$runner/xunit.console.exe" "bin/$name.dll" -parallel none -noshadow -noappdomain || rc=1
done
exit $rc
