#!/usr/bin/env bash
# Starts the SQL Server stand-in in the background on 127.0.0.1:${SQLSERVER_PORT:-14330}, building it first if its
# sources changed, and waits until the port answers. Database run/LabelsDB.db (made from src/LabelsDB.sql on first
# start), log run/sqlserver.log, pid run/sqlserver.pid.
set -u
cd "$(dirname "$0")/../.."
port=${SQLSERVER_PORT:-14330}
exe=stubs/SqlServer/bin/Debug/net48/SqlServer.exe
pidfile=run/sqlserver.pid
mkdir -p run
if [ ! -f "$exe" ] || [ -n "$(find stubs/SqlServer -maxdepth 1 \( -name '*.vb' -o -name '*.vbproj' \) -newer "$exe")" ]; then
  dotnet build stubs/SqlServer/SqlServer.vbproj -nologo -v q || exit 1
fi
if [ -f "$pidfile" ] && kill -0 "$(cat "$pidfile")" 2>/dev/null; then exit 0; fi
nohup mono "$exe" "$port" run/LabelsDB.db src/LabelsDB.sql >run/sqlserver.log 2>&1 &
echo $! >"$pidfile"
for _ in $(seq 1 150); do
  if (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null; then exit 0; fi
  kill -0 "$(cat "$pidfile")" 2>/dev/null || break
  sleep 0.2
done
echo "SqlServer stand-in did not start; see run/sqlserver.log" >&2
exit 1
