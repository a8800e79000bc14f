#!/usr/bin/env bash
# Installs what building, running and testing need, where it is missing (Debian's packages), and
# builds the pty shim that lets Mono's SerialPort open the device stand-in's pseudo-terminal.
packages=(mono-devel libgdiplus xvfb xauth gcc libc6-dev fonts-urw-base35)
missing=()
for p in "${packages[@]}"; do dpkg -s "$p" >/dev/null 2>&1 || missing+=("$p"); done
if [ ${#missing[@]} -gt 0 ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y --no-install-recommends "${missing[@]}"
fi
gcc -shared -fPIC -O2 -o stubs/pty/ptyshim.so stubs/pty/ptyshim.c -ldl
