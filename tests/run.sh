#!/usr/bin/env bash
# Builds the program and the tests, then runs the tests under Mono against the board's stand-in
# (stubs/start.sh: ptys, stand-in, serial-lines shim, Xvfb where there is no display).
set -e
cd "$(dirname "$0")/.."
dotnet build tests/Tests.vbproj -v q -nologo
bash stubs/start.sh -- mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net452/xunit.console.exe "$PWD/tests/bin/Debug/net48/Tests.dll" -parallel none "${@}"
