#!/usr/bin/env bash
# Builds the program and the tests, then runs the tests under Mono.
set -e
cd "$(dirname "$0")/.."
dotnet build tests/Tests.vbproj -v q -nologo
mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net452/xunit.console.exe tests/bin/Debug/net48/Tests.dll -parallel none
