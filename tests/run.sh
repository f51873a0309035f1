#!/usr/bin/env bash
# Builds the program, the stand-ins and the tests, then runs the tests under Mono inside Xvfb.
set -eu
cd "$(dirname "$0")/.."
dotnet build tests/DrasaRex.Tests.vbproj -nologo -v q
dotnet build stubs/lamp/lamp.vbproj -nologo -v q
gcc -shared -fPIC -o stubs/lamp/modemlines.so stubs/lamp/modemlines.c -ldl
out=tests/bin/Debug/net48
export MONO_IOMAP=all
LD_PRELOAD="$PWD/stubs/lamp/modemlines.so" xvfb-run -a -n "${XVFB_NUM:-99}" -s "-screen 0 1700x1100x24" \
  mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe \
  "$out/DrasaRex.Tests.dll" -noshadow -parallel none "$@"
