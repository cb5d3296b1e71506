#!/bin/bash
# Builds the program and its tests, then starts a fresh SQL Server stand-in and runs the NUnit
# tests under Xvfb; the stand-in is stopped at the end. A run that takes over ten minutes (a dialog left
# open waits for ever) is stopped and fails. The tests run inside the console's own process: under Mono,
# a separate agent process can close its connection before it answers the console's Stop, and the run
# then fails after all its tests have passed. Mono resolves this machine's own name to
# its network interfaces rather than to 127.0.0.1, so the stand-in and the tests run in a network
# namespace of their own that holds only the loopback interface.
set -euo pipefail
cd "$(dirname "$0")/.."
if [ "${1:-}" != "--inside" ]; then
    dotnet build tests/BririBex.Tests/BririBex.Tests.vbproj -nologo -v q
    dotnet build stubs/sqlserver/SqlServerStandIn.vbproj -c Release -nologo -v q
    exec unshare -n "$0" --inside "$@"
fi
shift
ip link set lo up
data=$(mktemp -d)
trap 'stubs/sqlserver/start.sh stop; rm -rf "$data"' EXIT
stubs/sqlserver/start.sh "$data"
export ODBCSYSINI="$(stubs/myob/register.sh)"
export LANG=en_AU.UTF-8 MONO_IOMAP=all
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
xvfb-run -a -s "-screen 0 1280x1024x24" timeout -k 30s 10m mono "$packages/nunit.consolerunner/3.16.3/tools/nunit3-console.exe" \
    tests/BririBex.Tests/bin/Debug/net48/BririBex.Tests.dll --inprocess --noresult --timeout=120000 "$@"
