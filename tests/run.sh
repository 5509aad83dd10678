#!/usr/bin/env bash
# Builds the program and the tests, then runs the tests under Mono and Xvfb (README: build and test).
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/HGM8100N.Tests.vbproj -nologo -v q
MONO_IOMAP=all xvfb-run -a mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe \
  tests/bin/Debug/net48/HGM8100N.Tests.dll
