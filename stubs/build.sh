#!/usr/bin/env bash
# Builds libkernel32.so, the stand-in for Windows' INI calls; src/FunShoot.vbproj copies it beside FunShoot.exe.
set -e
cd "$(dirname "$0")"
gcc -shared -fPIC -O2 -Wall -o libkernel32.so kernel32.c
