#!/usr/bin/env bash
# Builds the client and starts it with its stand-ins (README, "Stand-ins"): the display board on
# the serial-port name /dev/ttyUSB9, whose log is board.log here, and the display device on
# 127.0.0.1:13023. The window needs an X display: DISPLAY must point at one (Xvfb serves).
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
out="$here/src/bin/Release/net48"
dotnet build "$here/src" -c Release -v q -nologo
gcc -shared -fPIC -o "$out/modemlines.so" "$here/stubs/modemlines.c" -ldl
port=/dev/ttyUSB9
"$here/stubs/board.sh" "$port" "$here/board.log" &
board=$!
python3 "$here/stubs/device.py" "$port" "Countdown display" &
device=$!
trap 'kill $board $device 2>/dev/null' EXIT
cd "$out"
LD_PRELOAD="$out/modemlines.so" mono AppCountdown.exe
