#!/usr/bin/env bash
# Builds the program and the device stand-in, links the stand-in (a sample device from
# stubs/DeviceStandIn/devices, default gateway7050) as /dev/ttyUSB0 and starts the program under
# Mono against it; without a display it runs in Xvfb.
#   ./start.sh [device file] [port link]
set -euo pipefail
cd "$(dirname "$0")"
source ./install-deps.sh
device=${1:-stubs/DeviceStandIn/devices/gateway7050.txt}
link=${2:-/dev/ttyUSB0}
dotnet build DATAEAGLEWizard.slnx
mono stubs/DeviceStandIn/bin/Debug/net48/DeviceStandIn.exe "$link" "$device" &
standin=$!
trap 'kill $standin 2>/dev/null; rm -f "$link"' EXIT
export LD_PRELOAD=$PWD/stubs/pty/ptyshim.so MONO_IOMAP=all FONTCONFIG_FILE=$PWD/fonts.conf
exe=DATAEAGLEWizard/src/bin/Debug/net48/DATAEAGLEWizard.exe
if [ -n "${DISPLAY:-}" ]; then mono "$exe"; else xvfb-run -a -s "-screen 0 1600x1000x24" mono "$exe"; fi
