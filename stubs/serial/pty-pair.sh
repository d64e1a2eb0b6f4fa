#!/usr/bin/env bash
# Stand-in for a serial cable: a socat pseudo-terminal pair, one end linked as /dev/ttyS<n>
# (what Comm64 opens for CommPort n), the other at the path given. Builds the modem-line shim
# that Mono's SerialPort needs on a pty and prints the LD_PRELOAD to use.
# usage: pty-pair.sh <n> <far-end-path>
set -e
here=$(cd "$(dirname "$0")" && pwd)
n=${1:?port number}; far=${2:?far end path}
[ -f "$here/modemshim.so" ] || gcc -shared -fPIC -o "$here/modemshim.so" "$here/modemshim.c" -ldl
rm -f "/dev/ttyS$n" "$far"
socat pty,raw,echo=0,link="/dev/ttyS$n" pty,raw,echo=0,link="$far" </dev/null >/dev/null 2>&1 &
for i in $(seq 50); do [ -e "/dev/ttyS$n" ] && [ -e "$far" ] && break; sleep 0.1; done
echo "LD_PRELOAD=$here/modemshim.so COM$n far=$far socat=$!"
