#!/usr/bin/env bash
# Starts the SQL Server stand-in (TDS on 127.0.0.1:1433, databases as SQLite files in data/sql) in the background.
# It must be built first (bash build.sh). Pid in data/sqlserver.pid, log in data/sqlserver.log.
set -e
cd "$(dirname "$0")/../.."
mkdir -p data/sql
PORT="${SQLSERVER_PORT:-1433}"
if [ -f data/sqlserver.pid ] && kill -0 "$(cat data/sqlserver.pid)" 2>/dev/null; then
  echo "SQL Server stand-in already running (pid $(cat data/sqlserver.pid))"; exit 0
fi
nohup dotnet build/stubs/SqlServer/SqlServer.dll --port "$PORT" --data data/sql --dateformat mdy >> data/sqlserver.log 2>&1 &
echo $! > data/sqlserver.pid
for i in $(seq 1 100); do
  if (exec 3<>"/dev/tcp/127.0.0.1/$PORT") 2>/dev/null; then echo "SQL Server stand-in listening on 127.0.0.1:$PORT (pid $(cat data/sqlserver.pid))"; exit 0; fi
  kill -0 "$(cat data/sqlserver.pid)" 2>/dev/null || { echo "SQL Server stand-in failed to start; see data/sqlserver.log" >&2; exit 1; }
  sleep 0.2
done
echo "SQL Server stand-in did not start listening on port $PORT" >&2; exit 1
