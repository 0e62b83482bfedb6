#!/usr/bin/env bash
# Builds the program and the controller stand-in, starts the stand-in on its serial line
# (/dev/ttyUSB_COM1), then starts the program under the current DISPLAY. The stand-in ends
# when the program exits.
set -euo pipefail
root=$(cd "$(dirname "$0")" && pwd)
dotnet build "$root/src/HAPmonitorv2.vbproj" -nologo -v q -clp:ErrorsOnly
dotnet build -c Release "$root/stubs/Controller/Controller.vbproj" -nologo -v q -clp:ErrorsOnly
"$root/stubs/controller.sh" "$@" &
standin=$!
trap 'kill $standin 2>/dev/null' EXIT
while [ ! -e "${COM_LINK:-/dev/ttyUSB_COM1}" ]; do sleep 0.1; done
cd "$root/src/bin/Debug/net48"
MONO_IOMAP=all MONO_CONFIG="$root/stubs/mono-serial.config" mono HAPmonitorv2.exe
