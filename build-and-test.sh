#!/usr/bin/env bash
# Builds the program and the tests, then runs all tests under Mono with an X display.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/selroTia.Tests.vbproj -nologo -v q
export MONO_IOMAP=all
export PATH="$PWD/stubs:$PATH"
export LD_LIBRARY_PATH="$PWD/src/bin/Debug/net48${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" tests/bin/Debug/net48/selroTia.Tests.dll -parallel none -noshadow
