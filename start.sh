#!/bin/bash
# Starts MoistRoom2 the way its users do (My.Application, main window Form1) with the stand-ins
# from stubs/ running, under Xvfb when no display is set. The 1-Wire devices come from
# $ONEWIRE_DEVICES, by default stubs/OneWire/onewire-devices.txt.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build -nologo -v q src/MoistRoom2.vbproj
bash stubs/start-standins.sh
export ONEWIRE_DEVICES=${ONEWIRE_DEVICES:-$PWD/stubs/OneWire/onewire-devices.txt}
export MONO_IOMAP=all LD_PRELOAD=$PWD/stubs/relay/ptyshim.so
if [ -n "${DISPLAY:-}" ]; then
    exec mono src/bin/Debug/MoistRoom2.exe
else
    exec xvfb-run -a -s "-screen 0 1280x1024x24" mono src/bin/Debug/MoistRoom2.exe
fi
