#!/usr/bin/env bash
# Builds the program, its library and the tests, then runs every test under Mono on a virtual
# display (xvfb-run) and ends with a line "N passed, N failed".
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/Tests.vbproj -nologo -v q
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
status=0
MONO_IOMAP=all xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    tests/bin/Debug/net48/Tests.dll -parallel none -noshadow -xml tests/bin/results.xml || status=$?
count() { grep -o "$1=\"[0-9]*\"" tests/bin/results.xml | head -1 | grep -o '[0-9]*' || echo 0; }
echo "$(count passed) passed, $(count failed) failed"
exit $status
