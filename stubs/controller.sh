#!/bin/bash
# Runs the controller stand-in (stubs/Controller, not the real device) on a pseudo-terminal
# linked as /dev/ttyUSB_COM1 (or $COM_LINK), so the program can open it as a serial port.
# Usage: stubs/controller.sh [DATAFILE]   (build first: dotnet build -c Release stubs/Controller/Controller.vbproj)
# Runs in the foreground until killed; the link is removed by socat when it exits.
set -e
here="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
exe="$here/Controller/bin/Release/net48/Controller.exe"
data="$(realpath "${1:-$here/Controller/registers.txt}")"
link="${COM_LINK:-/dev/ttyUSB_COM1}"
[ -f "$exe" ] || { echo "controller.sh: $exe not built" >&2; exit 1; }
[ -f "$data" ] || { echo "controller.sh: no data file $data" >&2; exit 1; }
exec socat "PTY,link=$link,raw,echo=0" "EXEC:mono \"$exe\" \"$data\""
