#!/usr/bin/env bash
# A stand-in for the pyrometer on a serial port: makes a socat pty pair (the program's side linked
# at LINK, the device's side at /tmp/pyro-<name of LINK>) and runs the pyrometer simulator (PyroSim)
# on the device's side with DATAFILE; its log (each request and reply) goes to stdout.
# Runs in the foreground; on exit, TERM or INT it stops what it started and removes both links.
# Usage: bash stubs/device.sh LINK DATAFILE   (LINK like /dev/ttyUSB50, listed by Mono's GetPortNames)
link=$1
data=$(realpath "$2") || exit 1
side=/tmp/pyro-$(basename "$link")
stubs=$(cd "$(dirname "$0")" && pwd)
bash "$stubs/build.sh" || exit 1
stop() { kill $sim $pair 2>/dev/null; wait 2>/dev/null; rm -f "$link" "$side"; }
trap stop EXIT
trap 'exit 0' TERM INT
rm -f "$link" "$side"
socat pty,raw,echo=0,link="$link" pty,raw,echo=0,link="$side" & pair=$!
for i in $(seq 50); do [ -e "$link" ] && [ -e "$side" ] && break; sleep 0.1; done
mono "$stubs/PyroSim/bin/Debug/net48/PyroSim.exe" "$side" "$data" & sim=$!
wait $sim
