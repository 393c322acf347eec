#!/usr/bin/env bash
# The update server of the launcher (003) and of Brirovia's update check: an outside server, stood in for by
# a plain static file server (python3's http.server) on 127.0.0.1:8080 serving data/updates (manifest.xml and files).
set -euo pipefail
cd "$(dirname "$0")/../.."
mkdir -p data/updates
[ -f data/updates/manifest.xml ] || echo '<manifest></manifest>' > data/updates/manifest.xml
if [ -f data/updateserver.pid ] && kill -0 "$(cat data/updateserver.pid)" 2>/dev/null; then exit 0; fi
nohup python3 -m http.server 8080 --bind 127.0.0.1 --directory data/updates > data/updateserver.log 2>&1 &
echo $! > data/updateserver.pid
for i in $(seq 1 50); do
  (echo > /dev/tcp/127.0.0.1/8080) 2>/dev/null && exit 0
  sleep 0.2
done
echo "update server did not start" >&2; exit 1
