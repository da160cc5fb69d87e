#!/bin/sh
# Builds the stand-in for the absent native CoreSys.dll as libCoreSys.so in folder $1 (the folder
# holding the .exe); Mono 6.8 finds DllImport("CoreSys.dll") there under that name, no dllmap needed.
set -e; gcc -shared -fPIC -O2 -Wall -o "${1:?usage: build-coresys.sh <exe folder>}/libCoreSys.so" "$(dirname "$0")/coresys.c"
