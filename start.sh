#!/usr/bin/env bash
# Starts the device stand-in on a pty, then the program with the modem-control stand-in
# preloaded; stops the stand-in when the program ends. Usage: ./start.sh [PORT_PATH] [--address N]
set -e
cd "$(dirname "$0")"
dotnet build src -nologo -v q
gcc -shared -fPIC -o stubs/libmodemctl.so stubs/modemctl.c -ldl
python3 stubs/device.py "${1:-/tmp/serkybd-port}" "${@:2}" &
trap "kill $!" EXIT
sleep 1
LD_PRELOAD=$PWD/stubs/libmodemctl.so mono src/bin/Debug/net48/SerkybdNet.exe
