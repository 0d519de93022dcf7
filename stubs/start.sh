#!/usr/bin/env bash
# Stand-in start, not part of the program: builds the pty shim and the controller stand-in, makes a
# pseudo-terminal pair with socat, starts the stand-in on one end with DATAFILE and ADDRESS, and
# prints the other end's name, which is typed into the program as its port. Ctrl-C (or TERM) stops
# both. The program itself must run with LD_PRELOAD=<stubs>/bin/ptyshim.so to open the pty.
# Usage: bash stubs/start.sh DATAFILE [ADDRESS] [DIR]   (DIR holds the two port links; default a new temp dir)
set -eu
here=$(cd "$(dirname "$0")" && pwd)
data=$(realpath "$1"); addr=${2:-1}; dir=${3:-$(mktemp -d /tmp/genset.XXXX)}
mkdir -p "$here/bin" "$dir"
[ "$here/bin/ptyshim.so" -nt "$here/ptyshim.c" ] || gcc -shared -fPIC -o "$here/bin/ptyshim.so" "$here/ptyshim.c" -ldl
dotnet build "$here/Controller/Controller.vbproj" -nologo -v q -o "$here/bin/Controller" >/dev/null
rm -f "$dir/controller" "$dir/program"
socat pty,raw,echo=0,link="$dir/controller" pty,raw,echo=0,link="$dir/program" &
socat_pid=$!
trap 'kill $socat_pid $ctl_pid 2>/dev/null; wait 2>/dev/null' EXIT INT TERM
for i in $(seq 100); do [ -e "$dir/program" ] && [ -e "$dir/controller" ] && break; sleep 0.05; done
LD_PRELOAD="$here/bin/ptyshim.so" mono "$here/bin/Controller/Controller.exe" "$dir/controller" "$data" "$addr" &
ctl_pid=$!
echo "PORT=$dir/program"
wait $ctl_pid
