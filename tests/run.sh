#!/bin/bash
# Builds the program and its tests, makes a fresh database from db/ and runs the tests under Xvfb.
set -euo pipefail
cd "$(dirname "${BASH_SOURCE[0]}")/.."
bash setup.sh --fresh
dotnet build tests/DORNEMEX.Tests.vbproj -c Release -nologo -v q
(setsid mono stubs/bin/Release/net48/Stubs.exe serve </dev/null >/dev/null 2>&1 &)
export MONO_IOMAP=all
xvfb-run -a -s "-screen 0 1280x1024x24" \
  mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe \
  tests/bin/Release/net48/DORNEMEX.Tests.exe -noshadow "$@"
