#!/bin/bash
# Builds the program, the sensor-line stand-in and the tests, and runs the tests with mono under
# Xvfb, from the project's root (the tests link COM<n> there).
set -e
. "$(dirname "$0")/../stubs/bench.sh"
dotnet build tests/Tests.vbproj -nologo -v q
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" tests/bin/Debug/net48/Tests.dll
