#!/usr/bin/env bash
# Starts the device stand-in on /dev/ttyUSB9, then TorreZo against it (under Xvfb when there is
# no display). The stand-in's log goes to device.log.
set -e
cd "$(dirname "$0")"
gcc -shared -fPIC -O2 -o stubs/ptyshim.so stubs/ptyshim.c -ldl
dotnet build -nologo -v q stubs/DeviceStandIn.vbproj
dotnet build -nologo -v q src/TorreZo.vbproj
stubs/device.sh "${1:-stubs/device.txt}" /dev/ttyUSB9 2>device.log &
device=$!
trap 'kill $device' EXIT
sleep 2
run="mono src/bin/Debug/net48/TorreZo.exe"
[ -n "$DISPLAY" ] || run="xvfb-run -a -s '-screen 0 1024x768x24' $run"
LD_PRELOAD=$PWD/stubs/ptyshim.so eval "$run"
