#!/usr/bin/env bash
# Stand-in for SQL Server (development and testing only, not SQL Server): builds the TDS server in
# this folder when its sources changed, starts it in the background on 127.0.0.1:1433 and waits for
# its port.
#   start.sh [DATA_DIR]   start; the databases are SQLite files in DATA_DIR (default: data/ beside
#                         this script), the server log is DATA_DIR/server.log
#   start.sh stop         stop the stand-in started from this network namespace
set -euo pipefail
here="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
pidfile="$here/.server-$(readlink /proc/self/ns/net | tr -dc 0-9).pid"   # one per network namespace
export DOTNET_NOLOGO=1 DOTNET_CLI_TELEMETRY_OPTOUT=1

running() { [[ -f "$pidfile" ]] && kill -0 "$(cat "$pidfile")" 2>/dev/null; }
port_open() { bash -c "exec 3<>/dev/tcp/127.0.0.1/1433" 2>/dev/null; }

if [[ "${1:-}" == stop ]]; then
  if running; then
    pid="$(cat "$pidfile")"; kill "$pid"
    for _ in $(seq 50); do kill -0 "$pid" 2>/dev/null || break; sleep 0.1; done
    kill -9 "$pid" 2>/dev/null || true
    for _ in $(seq 50); do port_open || break; sleep 0.1; done
    echo "SQL Server stand-in stopped"
  fi
  rm -f "$pidfile"; exit 0
fi

data="${1:-$here/data}"
mkdir -p "$data"; data="$(cd "$data" && pwd)"
if running; then echo "SQL Server stand-in already running (pid $(cat "$pidfile"))"; exit 0; fi

dll="$(ls "$here"/bin/Release/*/SqlServerStandIn.dll 2>/dev/null | head -n 1 || true)"
if [[ -z "$dll" || -n "$(find "$here" -maxdepth 1 \( -name '*.vb' -o -name '*.vbproj' \) -newer "$dll")" ]]; then
  if ! out="$(dotnet build "$here/SqlServerStandIn.vbproj" -c Release -nologo -v q 2>&1)"; then
    echo "$out" >&2; echo "SQL Server stand-in: build failed" >&2; exit 1
  fi
  dll="$(ls "$here"/bin/Release/*/SqlServerStandIn.dll | head -n 1)"
fi

for _ in $(seq 50); do port_open || break; sleep 0.1; done
if port_open; then echo "SQL Server stand-in: port 1433 on 127.0.0.1 is in use" >&2; exit 1; fi
rm -f "$pidfile"
setsid bash -c "echo \$\$ > '$pidfile'; exec dotnet '$dll' --data '$data'" >>"$data/server.log" 2>&1 </dev/null &

for _ in $(seq 300); do
  if [[ -f "$pidfile" ]] && ! running; then break; fi
  if running && port_open && sleep 0.2 && running; then
    echo "SQL Server stand-in running on 127.0.0.1:1433 (pid $(cat "$pidfile")), data in $data"
    exit 0
  fi
  sleep 0.1
done
echo "SQL Server stand-in did not start; the end of $data/server.log:" >&2
tail -n 20 "$data/server.log" >&2
exit 1
