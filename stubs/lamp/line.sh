#!/usr/bin/env bash
# line.sh - starts a serial line with the lamp stand-in (written for this project's tests) on it.
#
#   eval "$(stubs/lamp/line.sh [DIR] [lamp options...])"     e.g. line.sh /tmp/l1 --model Err
#
# Makes a pty pair with socat (DIR/A for the program, DIR/B for the stand-in; DIR defaults to a
# new temp dir), starts `mono lamp.exe DIR/B --log DIR/lamp.log --dump DIR/state [options]`,
# waits until the stand-in is listening, and prints export lines:
#   LAMP_PORT (the program's end, DIR/A), LAMP_DIR, LAMP_LOG, LAMP_STATE, LAMP_PRELOAD
#   (absolute path of modemlines.so: start the program's mono with LD_PRELOAD=$LAMP_PRELOAD),
#   LAMP_PIDS (socat and the stand-in; stop with: kill $LAMP_PIDS, also kept in DIR/pids).
# Builds modemlines.so and lamp.exe first if they are missing.
set -euo pipefail
here=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
dir=
if [[ $# -gt 0 && $1 != -* ]]; then dir=$1; shift; fi
[[ -n $dir ]] || dir=$(mktemp -d /tmp/lampline.XXXXXX)
mkdir -p "$dir"; dir=$(cd "$dir" && pwd)
exe=$here/bin/Debug/net48/lamp.exe
[[ -f $here/modemlines.so ]] || gcc -shared -fPIC -o "$here/modemlines.so" "$here/modemlines.c" -ldl >&2
[[ -f $exe ]] || dotnet build "$here/lamp.vbproj" >&2
rm -f "$dir/A" "$dir/B" "$dir/lamp.log"

socat pty,raw,echo=0,link="$dir/A" pty,raw,echo=0,link="$dir/B" </dev/null >"$dir/socat.log" 2>&1 &
socat_pid=$!
for _ in $(seq 100); do [[ -e $dir/A && -e $dir/B ]] && break; sleep 0.05; done
[[ -e $dir/A && -e $dir/B ]] || { echo "line.sh: socat made no links" >&2; kill $socat_pid; exit 1; }

mono "$exe" "$dir/B" --quiet --log "$dir/lamp.log" --dump "$dir/state" "$@" </dev/null >"$dir/lamp.out" 2>&1 &
lamp_pid=$!
for _ in $(seq 200); do grep -q " ready on " "$dir/lamp.log" 2>/dev/null && break
  kill -0 $lamp_pid 2>/dev/null || break; sleep 0.05; done
grep -q " ready on " "$dir/lamp.log" 2>/dev/null ||
  { echo "line.sh: the stand-in did not start:" >&2; cat "$dir/lamp.out" >&2; kill $socat_pid $lamp_pid 2>/dev/null; exit 1; }

echo "$socat_pid $lamp_pid" >"$dir/pids"
cat <<EOF
export LAMP_PORT=$dir/A
export LAMP_DIR=$dir
export LAMP_LOG=$dir/lamp.log
export LAMP_STATE=$dir/state
export LAMP_PRELOAD=$here/modemlines.so
export LAMP_PIDS="$socat_pid $lamp_pid"
EOF
