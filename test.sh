#!/bin/sh
# Installs what a new machine lacks, builds everything and runs every test under Mono and Xvfb.
set -e
cd "$(dirname "$0")"
missing=""
for package in mono-complete xvfb xauth gcc libxss-dev; do
    dpkg -s "$package" >/dev/null 2>&1 || missing="$missing $package"
done
if [ -n "$missing" ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $missing
fi
gcc -shared -fPIC -O2 -o stubs/user32/libuser32.so stubs/user32/user32.c -lXss -lX11
dotnet build All.slnx
xvfb-run -a dotnet test All.slnx --no-build
