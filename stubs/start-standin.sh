#!/usr/bin/env bash
# Device stand-in starter (not part of QuateNex): builds the stand-in and the pty shim if needed,
# makes a socat pty pair, runs the stand-in on one end and prints the other end's path, to give as
# [CAN Port] ComPort in QuateNex.ini. Start the program with the printed LD_PRELOAD line.
# Usage: stubs/start-standin.sh [DIR] [UNIT ...]      default units: 1=MC1A3 3=SEED2
# DIR (default /tmp/quatenex-standin) gets: com (program end), adapter (stand-in end), ptyshim.so, pids.
set -e
here=$(cd "$(dirname "$0")" && pwd)
dir=${1:-/tmp/quatenex-standin}; shift || true
units=${*:-1=MC1A3 3=SEED2}
mkdir -p "$dir"
[ "$here/ptyshim.c" -nt "$dir/ptyshim.so" ] && gcc -shared -fPIC -o "$dir/ptyshim.so" "$here/ptyshim.c" -ldl
exe="$dir/standin/bin/Debug/net48/Standin.exe"
if [ ! -f "$exe" ] || [ "$here/standin/Standin.vb" -nt "$exe" ]; then
  mkdir -p "$dir/standin" && cp "$here/standin/Standin.vb" "$here/standin/Standin.vbproj" "$dir/standin/"
  dotnet build "$dir/standin" -nologo -v q >/dev/null
fi
rm -f "$dir/com" "$dir/adapter"
socat pty,raw,echo=0,link="$dir/adapter" pty,raw,echo=0,link="$dir/com" >"$dir/socat.log" 2>&1 & echo $! > "$dir/socat.pid"
for i in $(seq 50); do [ -e "$dir/com" ] && [ -e "$dir/adapter" ] && break; sleep 0.1; done
# a fifo keeps the stand-in's stdin open: "echo off 3 > $dir/ctl" powers unit 3 off, "on 3" on
rm -f "$dir/ctl"; mkfifo "$dir/ctl"
(exec 3<>"$dir/ctl"; exec mono "$exe" "$dir/adapter" $units <&3 >"$dir/standin.log" 2>&1) & echo $! > "$dir/standin.pid"
echo "ComPort=$(readlink -f "$dir/com")"
echo "start the program with: cd src/bin/Debug/net48 && LD_PRELOAD=$dir/ptyshim.so MONO_IOMAP=all xvfb-run -a mono QuateNex.exe"
echo "stop with: kill \$(cat $dir/standin.pid) \$(cat $dir/socat.pid)"
