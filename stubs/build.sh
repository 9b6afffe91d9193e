#!/usr/bin/env bash
# Builds the stand-ins for the serial line and the pyrometer when missing or older than their
# sources: serial/ptyshim.so (gcc) and PyroSim/bin/Debug/net48/PyroSim.exe (dotnet build). Quiet on success.
cd "$(dirname "$0")" || exit 1
if [ ! -f serial/ptyshim.so ] || [ serial/ptyshim.c -nt serial/ptyshim.so ]; then
  gcc -shared -fPIC -o serial/ptyshim.so serial/ptyshim.c -ldl || exit 1
fi
exe=PyroSim/bin/Debug/net48/PyroSim.exe
if [ ! -f $exe ] || [ -n "$(find PyroSim -maxdepth 1 \( -name '*.vb' -o -name '*.vbproj' \) -newer $exe)" ]; then
  out=$(dotnet build -nologo -v q -clp:ErrorsOnly PyroSim/PyroSim.vbproj 2>&1) || { echo "$out"; exit 1; }
  touch $exe
fi
