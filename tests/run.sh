#!/usr/bin/env bash
# Builds the client and its tests, then runs the tests with the board stand-in on a serial-port
# name of its own. Windows need an X display: DISPLAY must point at one (Xvfb serves).
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
root=$(dirname "$here")
work=$(mktemp -d)
dotnet build "$here/AppCountdown.Tests" -v q -nologo
gcc -shared -fPIC -o "$work/modemlines.so" "$root/stubs/modemlines.c" -ldl
export BOARD_PORT=/dev/ttyUSB7 BOARD_LOG="$work/board.log"
"$root/stubs/board.sh" "$BOARD_PORT" "$BOARD_LOG" &
board=$!
trap 'kill $board 2>/dev/null; rm -rf "$work"' EXIT
for _ in $(seq 50); do [ -e "$BOARD_PORT" ] && break; sleep 0.1; done
LD_PRELOAD="$work/modemlines.so" dotnet test "$here/AppCountdown.Tests" --no-build -nologo
