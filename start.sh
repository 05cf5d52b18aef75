#!/usr/bin/env bash
# Builds and starts the program with the instrument stand-in on the serial line (/tmp/ttyInstrument, the comport setting).
# Uses $DISPLAY when set, otherwise a virtual display (xvfb-run).
set -u
cd "$(dirname "$0")"
root=$PWD
bash stubs/layout.sh
gcc -shared -fPIC -o stubs/ptyshim.so stubs/ptyshim.c -ldl || exit 1
dotnet build -nologo -v q stubs/InstrumentStandIn/InstrumentStandIn.vbproj || exit 1
dotnet build -nologo -v q 001_Ciras3LCS/src/Ciras3LCS.vbproj || exit 1
rm -f /tmp/ttyInstrument
socat pty,raw,echo=0,link=/tmp/ttyInstrument EXEC:"mono $root/stubs/InstrumentStandIn/bin/Debug/net48/InstrumentStandIn.exe",pty,raw,echo=0 &
cable=$!
while [ ! -e /tmp/ttyInstrument ]; do sleep 0.1; done
cd 001_Ciras3LCS/src/bin/Debug/net48
if [ -n "${DISPLAY:-}" ]; then run=""; else run="xvfb-run -a"; fi
MONO_IOMAP=all LD_PRELOAD="$root/stubs/ptyshim.so" $run mono Ciras3LCS.exe
kill $cable
