#!/bin/sh
# Builds the proRFL.Dll stand-in: build.sh <folder> writes <folder>/libproRFL.so
set -e
mkdir -p "${1:?usage: build.sh <output folder>}"
gcc -shared -fPIC -O2 -o "$1/libproRFL.so" "$(dirname "$0")/proRFL.c"
