#!/usr/bin/env bash
# Starts the program connected to the lamp stand-in: builds, starts the serial line with the
# stand-in on one end, points MIREREX.ini's Comportname at the program's end, runs the program.
# Lamp options (e.g. --model Err) are handed to the stand-in.
set -eu
cd "$(dirname "$0")"
dotnet build src/DrasaRex.vbproj -nologo -v q
dotnet build stubs/lamp/lamp.vbproj -nologo -v q
gcc -shared -fPIC -o stubs/lamp/modemlines.so stubs/lamp/modemlines.c -ldl
eval "$(bash stubs/lamp/line.sh "$@")"
trap 'kill $LAMP_PIDS 2>/dev/null' EXIT
exe=src/bin/Debug/net48
ini=$exe/MIREREX.ini
[ -f "$ini" ] || printf '[Settings]\nComportname=\nEnable_tcrit=0\n' > "$ini"
sed -i "s#^Comportname=.*#Comportname=$LAMP_PORT#" "$ini"
echo "lamp stand-in on $LAMP_PORT, log $LAMP_LOG"
MONO_IOMAP=all LD_PRELOAD="$LAMP_PRELOAD" mono "$exe/DrasaRex.exe"
