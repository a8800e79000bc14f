#!/usr/bin/env bash
# Builds the whole solution and runs every test under Xvfb. Installs Mono, libgdiplus and Xvfb
# from Debian's packages where they are missing.
set -euo pipefail
cd "$(dirname "$0")"
source ./install-deps.sh
xvfb-run -a dotnet test DATAEAGLEWizard.slnx
