#!/usr/bin/env bash
# Stops the SQL Server stand-in that start.sh started (pid in run/sqlserver.pid).
cd "$(dirname "$0")/../.."
pidfile=run/sqlserver.pid
[ -f "$pidfile" ] || exit 0
pid=$(cat "$pidfile")
kill "$pid" 2>/dev/null
for _ in $(seq 1 50); do kill -0 "$pid" 2>/dev/null || break; sleep 0.1; done
kill -9 "$pid" 2>/dev/null
rm -f "$pidfile"
exit 0
