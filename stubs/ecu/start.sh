#!/usr/bin/env bash
# Starts the ECU stand-in on a socat pseudo-terminal pair whose other end is /dev/ttyS<n>, builds
# the modem-line shim and prints the port to choose (COMn) and the LD_PRELOAD the programs need.
# usage: start.sh <n> [memory file]
set -e
here=$(cd "$(dirname "$0")" && pwd)
n=${1:?port number}; mem=${2:-}
line=$(bash "$here/../serial/pty-pair.sh" "$n" "/tmp/ecu-$n")
exe="$here/bin/Debug/net48/Ecu.exe"
[ -f "$exe" ] || dotnet build "$here/Ecu.csproj" >/dev/null
mono "$exe" "/tmp/ecu-$n" $mem </dev/null >"/tmp/ecu-$n.log" 2>&1 &
ecu=$!
# the programs' first request waits 1 s for its reply: answer only once the stand-in listens
for i in $(seq 100); do grep -q ready "/tmp/ecu-$n.log" && break; sleep 0.1; done
echo "$line ecu=$ecu"
