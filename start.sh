#!/usr/bin/env bash
# Builds the program and starts it under Mono; without a display it runs in Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
source ./install-deps.sh
dotnet build 002_DATAEAGLEWizard/src/DATAEAGLEWizard.vbproj
exe=002_DATAEAGLEWizard/src/bin/Debug/net48/DATAEAGLEWizard.exe
if [ -n "${DISPLAY:-}" ]; then mono "$exe"; else xvfb-run -a -s "-screen 0 1600x1000x24" mono "$exe"; fi
