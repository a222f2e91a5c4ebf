#!/usr/bin/env bash
# Starts the GSM modem + station stand-in on COM<gsm> and the station alone on COM<local>, both as
# links in the current folder, which must be the folder Zenrilin is started from. Ctrl+C stops them.
# Usage: run-modem.sh [data file] [gsm port number] [local port number]   (defaults: station.dat 5 6)
# Start Zenrilin with LD_PRELOAD=<this folder>/bin/Debug/libptyline.so so that Mono opens the ptys.
here=$(cd "$(dirname "$0")" && pwd)
data=$(realpath "${1:-$here/station.dat}")
exe="mono $here/bin/Debug/StationModem.exe $data"
trap 'kill $(jobs -p) 2>/dev/null' EXIT
socat pty,raw,echo=0,link="COM${2:-5}" EXEC:"$exe modem" &
socat pty,raw,echo=0,link="COM${3:-6}" EXEC:"$exe local" &
wait
