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
echo "$line ecu=$!"
