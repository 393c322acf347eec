#!/usr/bin/env bash
# Starts the Telegram Bot API stand-in (see Program.vb) on 127.0.0.1:${TELEGRAM_PORT:-8082} in the background. Pid data/telegram.pid, log data/telegram.log.
set -e
cd "$(dirname "$0")/../.."
mkdir -p data
PORT="${TELEGRAM_PORT:-8082}"
if [ -f data/telegram.pid ] && kill -0 "$(cat data/telegram.pid)" 2>/dev/null; then echo "Telegram Bot API stand-in already running"; exit 0; fi
nohup dotnet build/stubs/Telegram/Telegram.dll --port "$PORT" >> data/telegram.log 2>&1 &
echo $! > data/telegram.pid
for i in $(seq 1 100); do
  (exec 3<>"/dev/tcp/127.0.0.1/$PORT") 2>/dev/null && { echo "Telegram Bot API stand-in listening on 127.0.0.1:$PORT"; exit 0; }
  kill -0 "$(cat data/telegram.pid)" 2>/dev/null || { echo "Telegram Bot API stand-in failed; see data/telegram.log" >&2; exit 1; }
  sleep 0.2
done
echo "Telegram Bot API stand-in did not start" >&2; exit 1
