#!/bin/bash
# Starts the program: builds it, starts the SQL Server stand-in (data in stubs/sqlserver/data),
# registers the MYOB stand-in driver and runs BririBex.exe under mono in an Australian culture.
# "./start.sh terminal" starts the clock terminal. Mono resolves this machine's own name to its
# network interfaces rather than to 127.0.0.1, so the stand-in and the program run in a network
# namespace of their own that holds only the loopback interface.
set -euo pipefail
cd "$(dirname "$0")"
if [ "${1:-}" != "--inside" ]; then
    dotnet build src/BririBex.vbproj -nologo -v q
    dotnet build stubs/sqlserver/SqlServerStandIn.vbproj -c Release -nologo -v q
    exec unshare -n "$0" --inside "$@"
fi
shift
ip link set lo up
trap 'stubs/sqlserver/start.sh stop' EXIT
stubs/sqlserver/start.sh "$PWD/stubs/sqlserver/data"
export ODBCSYSINI="$(stubs/myob/register.sh)"
export LANG=en_AU.UTF-8 MONO_IOMAP=all
(cd src/bin/Debug/net48 && mono BririBex.exe "$@")
