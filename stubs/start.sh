#!/usr/bin/env bash
# Starts the program that test.sh built, under Mono on $DISPLAY, from the current folder (the one
# that holds dpcins.ini), with the stand-ins: the kernel32 profile library preloaded, and bcp on
# PATH with its tables in the folder db beside dpcins.ini. It runs through a copy of Mono's
# executable named dpcins, so that Mono lists every copy of the program under its own name.
here="$(cd "$(dirname "$0")" && pwd)"
bin="$here/../src/bin/Debug/net48"
cp -u "$(readlink -f "$(command -v mono)")" "$bin/dpcins"
export BCP_DB="$PWD/db"
mkdir -p "$BCP_DB"
PATH="$here/bcp/bin/Debug/net48:$PATH" LD_PRELOAD="$here/kernel32/bin/libkernel32.so" \
  exec "$bin/dpcins" "$bin/dpcins.exe"
