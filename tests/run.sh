#!/usr/bin/env bash
# Builds the program, the stand-ins and the tests, then runs the tests under Mono inside Xvfb.
set -eu
cd "$(dirname "$0")/.."
dotnet build tests/DrasaRex.Tests.vbproj -nologo -v q
dotnet build stubs/lamp/lamp.vbproj -nologo -v q
gcc -shared -fPIC -o stubs/lamp/modemlines.so stubs/lamp/modemlines.c -ldl
out=tests/bin/Debug/net48
export MONO_IOMAP=all
log=$(mktemp)
# Now and then Mono's first connection to a fresh Xvfb fails ("Could not open display") and every
# test fails with it; such a run is started again, at most three times in all.
for attempt in 1 2 3; do
  rc=0
  xvfb-run -a -n "${XVFB_NUM:-99}" -s "-screen 0 1700x1100x24" \
    env LD_PRELOAD="$PWD/stubs/lamp/modemlines.so" \
    mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe \
    "$out/DrasaRex.Tests.dll" -noshadow -parallel none "$@" > "$log" 2>&1 || rc=$?
  grep -q "Could not open display" "$log" || break
  echo "(Mono could not open the Xvfb display; starting the tests again)"
done
cat "$log"
exit $rc
