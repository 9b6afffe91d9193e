#!/usr/bin/env bash
# Starts a program against the stand-in pyrometer: builds the stand-ins (and the program if its exe
# is missing), runs stubs/device.sh in the background on /dev/ttyUSB50 with DATAFILE, runs the
# program with MONO_IOMAP=all and the serial shim preloaded (under xvfb-run -a unless DISPLAY is
# set) and stops the device when the program ends. The simulator's log (each request and reply)
# goes to this script's stdout.
# Usage: bash stubs/start.sh spcalibr|address|prireto [DATAFILE]
#   DATAFILE: a file in stubs/PyroSim/data (default single.txt, prireto.txt for prireto) or a path.
cd "$(dirname "$0")/.." || exit 1
case "$1" in
  spcalibr|address) project=SPCalibr/SPCalibr.vbproj; exe=SPCalibr/bin/Debug/net48/SPCalibr.exe; data=single.txt ;;
  prireto) project=Prireto/Prireto.vbproj; exe=Prireto/bin/Debug/net48/Prireto.exe; data=prireto.txt ;;
  *) echo "usage: $0 spcalibr|address|prireto [DATAFILE]" >&2; exit 2 ;;
esac
data=${2:-$data}
[ -f "$data" ] || data=stubs/PyroSim/data/$data
bash stubs/build.sh || exit 1
[ -f "$exe" ] || dotnet build -nologo -v q -clp:ErrorsOnly "$project" || exit 1
args=(); [ "$1" = address ] && args=(/address)
bash stubs/device.sh /dev/ttyUSB50 "$data" & device=$!
trap 'kill -TERM $device 2>/dev/null; wait $device' EXIT
for i in $(seq 50); do [ -e /dev/ttyUSB50 ] && break; sleep 0.1; done
run=(env MONO_IOMAP=all LD_PRELOAD="$PWD/stubs/serial/ptyshim.so" mono "$exe" "${args[@]}")
if [ -n "${DISPLAY:-}" ]; then "${run[@]}"; else xvfb-run -a "${run[@]}"; fi
