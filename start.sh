#!/usr/bin/env bash
# Builds the program and starts it under the current DISPLAY.
set -euo pipefail
root=$(cd "$(dirname "$0")" && pwd)
dotnet build "$root/src/HAPmonitorv2.vbproj" -nologo -v q
cd "$root/src/bin/Debug/net48"
MONO_IOMAP=all exec mono HAPmonitorv2.exe
