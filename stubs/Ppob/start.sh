#!/usr/bin/env bash
# Starts the PPOB stand-in (MobilePulsa / IAK XML API, see Program.vb) on 127.0.0.1:${PPOB_PORT:-8081} in the background.
# A price list can be given with PPOB_PRICES=<json file> (or later by POST /pricelist). Pid data/ppob.pid, log data/ppob.log.
set -e
cd "$(dirname "$0")/../.."
mkdir -p data
PORT="${PPOB_PORT:-8081}"
if [ -f data/ppob.pid ] && kill -0 "$(cat data/ppob.pid)" 2>/dev/null; then echo "PPOB stand-in already running"; exit 0; fi
nohup dotnet build/stubs/Ppob/Ppob.dll --port "$PORT" ${PPOB_PRICES:+--prices "$PPOB_PRICES"} >> data/ppob.log 2>&1 &
echo $! > data/ppob.pid
for i in $(seq 1 100); do
  (exec 3<>"/dev/tcp/127.0.0.1/$PORT") 2>/dev/null && { echo "PPOB stand-in listening on 127.0.0.1:$PORT"; exit 0; }
  kill -0 "$(cat data/ppob.pid)" 2>/dev/null || { echo "PPOB stand-in failed; see data/ppob.log" >&2; exit 1; }
  sleep 0.2
done
echo "PPOB stand-in did not start" >&2; exit 1
