#!/usr/bin/env bash
# Starts the program that test.sh built, under Mono on $DISPLAY, from the current folder (the one
# that holds dpcins.ini), with the stand-ins: the kernel32 profile library preloaded, and bcp on
# PATH with its tables in the folder db beside dpcins.ini.
here="$(cd "$(dirname "$0")" && pwd)"
export BCP_DB="$PWD/db"
mkdir -p "$BCP_DB"
PATH="$here/bcp/bin/Debug/net48:$PATH" LD_PRELOAD="$here/kernel32/bin/libkernel32.so" \
  exec mono "$here/../src/bin/Debug/net48/dpcins.exe"
