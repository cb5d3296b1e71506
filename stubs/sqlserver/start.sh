#!/usr/bin/env bash
# Stand-in for SQL Server (development and testing only, not SQL Server): builds the TDS server in
# this folder when its sources changed, starts it in the background and waits for its port.
#   start.sh [start] [DATA_DIR]   start; the databases are SQLite files in DATA_DIR
#   start.sh stop | status
#   start.sh exec COMMAND...      run a client where the stand-in can be reached (see SQLSTANDIN_NETNS)
# Environment: SQLSTANDIN_DATA (default: data/ beside this script), SQLSTANDIN_PORT (TCP on 127.0.0.1,
# default 1433; SQL Browser is UDP 1434), SQLSTANDIN_INSTANCE (default CYROFEN), SQLSTANDIN_TRACE=1
# (log each statement to DATA_DIR/server.log), SQLSTANDIN_NETNS=1 (run it in a network namespace
# of its own with only loopback: Mono resolves the machine's own name to its non-loopback
# addresses, so a Mono client using "<machine name>\CYROFEN" reaches 127.0.0.1 only there).
set -euo pipefail
here="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
pidfile="$here/.server-$(readlink /proc/self/ns/net | tr -dc 0-9)-${SQLSTANDIN_PORT:-1433}.pid"   # one per network namespace and port
port="${SQLSTANDIN_PORT:-1433}"
export DOTNET_NOLOGO=1 DOTNET_CLI_TELEMETRY_OPTOUT=1

running() { [[ -f "$pidfile" ]] && kill -0 "$(cat "$pidfile")" 2>/dev/null; }
port_open() { bash -c "exec 3<>/dev/tcp/127.0.0.1/$port" 2>/dev/null; }
# Runs a command in the stand-in's network namespace (the same as ours unless SQLSTANDIN_NETNS was used).
in_ns() {
  local ns="/proc/$(cat "$pidfile")/ns/net"
  if [[ "$(readlink "$ns")" == "$(readlink /proc/self/ns/net)" ]]; then "$@"; else nsenter --net="$ns" "$@"; fi
}

cmd="${1:-start}"
case "$cmd" in
  stop)
    if running; then
      pid="$(cat "$pidfile")"; kill "$pid"
      for _ in $(seq 50); do kill -0 "$pid" 2>/dev/null || break; sleep 0.1; done
      kill -9 "$pid" 2>/dev/null || true
      for _ in $(seq 50); do port_open || break; sleep 0.1; done
      echo "SQL Server stand-in stopped"
    fi
    rm -f "$pidfile"; exit 0 ;;
  status)
    if running; then echo "SQL Server stand-in running (pid $(cat "$pidfile"))"; else echo "SQL Server stand-in not running"; exit 1; fi
    exit 0 ;;
  exec)
    shift
    if running; then in_ns "$@"; else "$@"; fi
    exit $? ;;
  start) shift || true ;;
  *) ;;
esac

data="${1:-${SQLSTANDIN_DATA:-$here/data}}"
mkdir -p "$data"; data="$(cd "$data" && pwd)"
if running; then echo "SQL Server stand-in already running (pid $(cat "$pidfile"))"; exit 0; fi

dll="$(ls "$here"/bin/Release/*/SqlServerStandIn.dll 2>/dev/null | head -n 1 || true)"
if [[ -z "$dll" || -n "$(find "$here" -maxdepth 1 \( -name '*.vb' -o -name '*.vbproj' \) -newer "$dll")" ]]; then
  if ! out="$(dotnet build "$here/SqlServerStandIn.vbproj" -c Release -nologo -v q 2>&1)"; then
    echo "$out" >&2; echo "SQL Server stand-in: build failed" >&2; exit 1
  fi
  dll="$(ls "$here"/bin/Release/*/SqlServerStandIn.dll | head -n 1)"
fi

if [[ "${SQLSTANDIN_NETNS:-}" != 1 ]]; then
  for _ in $(seq 50); do port_open || break; sleep 0.1; done
  if port_open; then echo "SQL Server stand-in: port $port on 127.0.0.1 is in use" >&2; exit 1; fi
fi
rm -f "$pidfile"
run="echo \$\$ > '$pidfile'; exec dotnet '$dll' --port '$port' --data '$data' --instance '${SQLSTANDIN_INSTANCE:-CYROFEN}'"
if [[ "${SQLSTANDIN_NETNS:-}" == 1 ]]; then
  unshare_opts=(-n); [[ "$(id -u)" == 0 ]] || unshare_opts=(-r -n)
  setsid unshare "${unshare_opts[@]}" bash -c "ip link set lo up && $run" >>"$data/server.log" 2>&1 </dev/null &
else
  setsid bash -c "$run" >>"$data/server.log" 2>&1 </dev/null &
fi

for _ in $(seq 300); do
  if [[ -f "$pidfile" ]] && ! running; then break; fi
  if running && in_ns bash -c "exec 3<>/dev/tcp/127.0.0.1/$port" 2>/dev/null && sleep 0.2 && running; then
    echo "SQL Server stand-in running on 127.0.0.1:$port (pid $(cat "$pidfile")), data in $data"
    exit 0
  fi
  sleep 0.1
done
echo "SQL Server stand-in did not start; the end of $data/server.log:" >&2
tail -n 20 "$data/server.log" >&2
exit 1
