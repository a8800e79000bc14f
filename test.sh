#!/usr/bin/env bash
# Builds the whole solution and runs every test under Xvfb. Installs Mono, libgdiplus and Xvfb
# from Debian's packages where they are missing.
set -euo pipefail
cd "$(dirname "$0")"
source ./install-deps.sh
export LD_PRELOAD=$PWD/stubs/pty/ptyshim.so MONO_IOMAP=all FONTCONFIG_FILE=$PWD/fonts.conf
xvfb-run -a dotnet test DATAEAGLEWizard.slnx
