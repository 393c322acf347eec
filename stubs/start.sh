#!/usr/bin/env bash
# Starts every stand-in server of stubs/ (each folder's start.sh), building its project first.
set -euo pipefail
cd "$(dirname "$0")/.."
mkdir -p data
for s in stubs/*/start.sh; do
  d=$(dirname "$s")
  for p in "$d"/*.vbproj; do
    [ -f "$p" ] && dotnet build "$p" -v q -nologo -clp:ErrorsOnly
  done
  echo "== start $d"
  bash "$s"
done
