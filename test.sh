#!/usr/bin/env bash
# Builds the program, the tests and the stand-ins, then runs the tests under Xvfb with the
# stand-ins in place. Exits non-zero when a build or a test fails.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/dpcins.Tests.vbproj -nologo -v q
dotnet build stubs/bcp/bcp.vbproj -nologo -v q
chmod +x stubs/bcp/bin/Debug/net48/bcp.exe
mkdir -p stubs/kernel32/bin
gcc -shared -fPIC -O2 -Wall -o stubs/kernel32/bin/libkernel32.so stubs/kernel32/profile.c
runner="$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
PATH="$PWD/stubs/bcp/bin/Debug/net48:$PATH" xvfb-run -a \
  env LD_PRELOAD="$PWD/stubs/kernel32/bin/libkernel32.so" mono "$runner" tests/bin/Debug/net48/dpcins.Tests.dll -parallel none
