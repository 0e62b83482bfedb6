#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, then runs the tests with Mono under Xvfb.
set -uo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
cd "$root" || exit 1
dotnet build tests/HAPmonitorv2.Tests.vbproj -nologo -v q -clp:ErrorsOnly || exit 1
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
dotnet build -c Release stubs/Controller/Controller.vbproj -nologo -v q -clp:ErrorsOnly || exit 1
export MONO_IOMAP=all MONO_CONFIG="$root/stubs/mono-serial.config"
# A window manager runs beside the tests, so that the window can be minimised and restored.
xvfb-run -a -s "-screen 0 1280x800x24" bash -c 'openbox > /dev/null 2>&1 & exec mono "$@"' mono \
  "$runner" tests/bin/Debug/net48/HAPmonitorv2.Tests.dll -xml tests/bin/results.xml "$@"
status=$?
if [ -f tests/bin/results.xml ]; then
  passed=$(grep -o '<assembly [^>]*' tests/bin/results.xml | grep -o ' passed="[0-9]*"' | grep -o '[0-9]*')
  failed=$(grep -o '<assembly [^>]*' tests/bin/results.xml | grep -o ' failed="[0-9]*"' | grep -o '[0-9]*')
  echo "$passed passed, $failed failed"
fi
exit $status
