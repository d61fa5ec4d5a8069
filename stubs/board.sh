#!/usr/bin/env bash
# Stand-in for the display board on the serial line (README, "Stand-ins"): a pseudo-terminal
# whose one end carries a serial-port name that Mono lists, and whose other end is written to a
# log, so the log holds every byte the program sends to the board. It keeps the end open across
# the program's connects and disconnects.
# Usage: stubs/board.sh [PORT [LOG]]   (defaults: /dev/ttyUSB9 board.log)
port=${1:-/dev/ttyUSB9}
log=${2:-board.log}
exec socat -u PTY,raw,echo=0,link="$port",ignoreeof OPEN:"$log",creat,append
