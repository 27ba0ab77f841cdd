#!/bin/sh
# Starts the stand-in for Microsoft SQL Server (tds_server.py) in the background and prints its process id.
# usage: stubs/SqlServer/start.sh [port] [data folder]
#   port        default $SQLSTUB_PORT or 14330
#   data folder default $SQLSTUB_DATA or a new temporary folder (the databases are created there)
#   the SQL login is $SQLSTUB_USER / $SQLSTUB_PASSWORD, default mmtest / mmtest
# Stop it with: kill <printed id>
here=$(cd "$(dirname "$0")" && pwd)
port=${1:-${SQLSTUB_PORT:-14330}}
data=${2:-${SQLSTUB_DATA:-$(mktemp -d)/sqlserver}}
mkdir -p "$data"
SQLSTUB_USER=${SQLSTUB_USER:-mmtest} SQLSTUB_PASSWORD=${SQLSTUB_PASSWORD:-mmtest} \
    python3 "$here/tds_server.py" --port "$port" --data "$data" >"$data/server.log" 2>&1 &
pid=$!
i=0
until grep -q listening "$data/server.log" 2>/dev/null; do
    i=$((i + 1))
    if [ $i -gt 100 ] || ! kill -0 $pid 2>/dev/null; then cat "$data/server.log" >&2; exit 1; fi
    sleep 0.1
done
echo $pid
