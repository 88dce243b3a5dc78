#!/bin/sh
# Builds the user32/kernel32 stand-in: build.sh <folder> writes <folder>/libWin32.so
set -e
mkdir -p "${1:?usage: build.sh <output folder>}"
gcc -shared -fPIC -O2 -o "$1/libWin32.so" "$(dirname "$0")/Win32.c" -ldl
