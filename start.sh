#!/usr/bin/env bash
# Starts ITT11 Tool with the ITT11 stand-in of stubs/ on ./COM3 (no transmitter here).
# Usage: bash start.sh [process value] [cold-junction temperature]
set -e
root=$(cd "$(dirname "$0")" && pwd)
cd "$root"
gcc -shared -fPIC -o stubs/ptyioctl.so stubs/ptyioctl.c -ldl
dotnet build -nologo -v q src
dotnet build -nologo -v q stubs/ITT11Stub
cd src/bin/Debug/net48
socat PTY,link=COM3,raw,echo=0 EXEC:"mono $root/stubs/ITT11Stub/bin/Debug/net48/ITT11Stub.exe ${1:-25} ${2:-22.5}" &
device=$!
trap 'kill $device' EXIT
FONTCONFIG_FILE=$root/stubs/fonts.conf LD_PRELOAD=$root/stubs/ptyioctl.so mono ITT11Tool.exe
