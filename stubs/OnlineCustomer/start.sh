#!/usr/bin/env bash
# Starts the online-customer API stand-in (see Program.vb) on 127.0.0.1:${ONLINECUSTOMER_PORT:-8083} in the background. Pid data/onlinecustomer.pid, log data/onlinecustomer.log.
set -e
cd "$(dirname "$0")/../.."
mkdir -p data
PORT="${ONLINECUSTOMER_PORT:-8083}"
if [ -f data/onlinecustomer.pid ] && kill -0 "$(cat data/onlinecustomer.pid)" 2>/dev/null; then echo "online-customer API stand-in already running"; exit 0; fi
nohup dotnet build/stubs/OnlineCustomer/OnlineCustomer.dll --port "$PORT" >> data/onlinecustomer.log 2>&1 &
echo $! > data/onlinecustomer.pid
for i in $(seq 1 100); do
  (exec 3<>"/dev/tcp/127.0.0.1/$PORT") 2>/dev/null && { echo "online-customer API stand-in listening on 127.0.0.1:$PORT"; exit 0; }
  kill -0 "$(cat data/onlinecustomer.pid)" 2>/dev/null || { echo "online-customer API stand-in failed; see data/onlinecustomer.log" >&2; exit 1; }
  sleep 0.2
done
echo "online-customer API stand-in did not start" >&2; exit 1
