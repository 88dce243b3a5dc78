#!/bin/sh
# Builds the CG4EssentialsApi stand-in: build.sh <folder> writes <folder>/libCG4EssentialsApi.so
set -e
mkdir -p "${1:?usage: build.sh <output folder>}"
gcc -shared -fPIC -O2 -o "$1/libCG4EssentialsApi.so" "$(dirname "$0")/CG4EssentialsApi.c" -lpthread -lm
