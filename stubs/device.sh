#!/usr/bin/env bash
# Starts the stand-in dongle and device (Device.vb) behind a pseudo-terminal linked as a serial
# port that the program's PC Com list shows. Usage: stubs/device.sh [state file] [port link]
# The stand-in's log goes to stderr.
here=$(cd "$(dirname "$0")" && pwd)
state=$(realpath "${1:-$here/device.txt}")
link=${2:-/dev/ttyUSB9}
exe=$here/bin/Debug/net48/DeviceStandIn.exe
[ -f "$exe" ] || dotnet build -nologo -v q "$here/DeviceStandIn.vbproj" >&2
exec socat pty,raw,echo=0,link="$link" EXEC:"mono $exe $state"
