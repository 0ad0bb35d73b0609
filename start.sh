#!/bin/bash
# Starts the program: MariaDB and the databases when needed (setup.sh), a build, then DORNEMEX
# itself on the display in DISPLAY (or on a new Xvfb server when there is none).
set -euo pipefail
cd "$(dirname "${BASH_SOURCE[0]}")"
bash setup.sh
# A build of the tests leaves the program's .config without these settings, and the build skips a
# config older than its output: the touch has it written again from stubs/local.config.
touch stubs/local.config
dotnet build src/DORNEMEX.vbproj -c Release -nologo -v q -p:AppConfig="$PWD/stubs/local.config"
(setsid mono stubs/bin/Release/net48/Stubs.exe serve </dev/null >/dev/null 2>&1 &)
export MONO_IOMAP=all
if [ -z "${DISPLAY:-}" ]; then
  exec xvfb-run -a -s "-screen 0 1280x1024x24" mono src/bin/Release/net48/DORNEMEX.exe
fi
exec mono src/bin/Release/net48/DORNEMEX.exe
