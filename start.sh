#!/usr/bin/env bash
# Builds obratec and starts it, with the services it needs, on $DISPLAY (or a new Xvfb when there is none).
set -euo pipefail
cd "$(dirname "$0")"
source ./tools.sh
dotnet build src/obratec.vbproj -c Release -nologo -v q
trap stop_services EXIT
start_services src/bin/Release/net48
export MONO_IOMAP=all
cd src/bin/Release/net48
if [ -n "${DISPLAY:-}" ]; then mono obratec.exe; else xvfb-run -a -s "-screen 0 1920x1080x24" mono obratec.exe; fi
