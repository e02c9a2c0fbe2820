#!/usr/bin/env bash
# Builds the program, the stand-ins and the tests, then runs all tests under Mono on $DISPLAY.
set -eo pipefail
cd "$(dirname "$0")"
dotnet build tests/DVProbe.Tests.vbproj -nologo -v q -clp:ErrorsOnly
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
LD_PRELOAD="$PWD/stubs/ModulatorStub/bin/Debug/libptyioctl.so" mono "$runner" tests/bin/Debug/DVProbe.Tests.dll | tee tests/bin/results.txt || status=$?
sed -nE 's/.*Total: ([0-9]+), Errors: ([0-9]+), Failed: ([0-9]+), Skipped: ([0-9]+).*/echo "Tests: $((\1-\2-\3-\4)) passed, $((\2+\3)) failed, \4 skipped"/p' tests/bin/results.txt | bash
exit ${status:-0}
