#!/usr/bin/env bash
# Builds the program, the device stand-in and the pty shim, then runs the tests under Xvfb.
set -e
cd "$(dirname "$0")/.."
# Build servers keep the environment they started with; the tests need the DISPLAY set below.
export MSBUILDDISABLENODEREUSE=1 DOTNET_CLI_USE_MSBUILD_SERVER=0 UseSharedCompilation=false
gcc -shared -fPIC -O2 -o stubs/ptyshim.so stubs/ptyshim.c -ldl
dotnet build -nologo -v q stubs/DeviceStandIn.vbproj
dotnet build -nologo -v q tests
# -ac: the test host reaches the display without the auth cookie.
LD_PRELOAD=$PWD/stubs/ptyshim.so xvfb-run -a -s "-ac -screen 0 1024x768x24" dotnet test tests --no-build --blame-hang-timeout 120s
