#!/bin/sh
# Stand-in for the running game: runs a copy of sleep named iw3mp (Mono finds a process by the
# name of its executable file) for SECONDS (default 3600) from the folder DIR (default /tmp).
# Usage: sh stubs/iw3mp.sh [SECONDS] [DIR] &
cp /bin/sleep "${2:-/tmp}/iw3mp"
exec "${2:-/tmp}/iw3mp" "${1:-3600}"
