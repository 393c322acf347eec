#!/usr/bin/env bash
# Puts a folder's files on the update server: copies them to data/updates and writes manifest.xml
# (a <file path hash size/> entry per file, hash "sha256:<hex>"), as the launcher and the update check read it.
# Usage: bash stubs/UpdateServer/publish.sh build/Brirovia
set -euo pipefail
src=$(cd "$1" && pwd)
cd "$(dirname "$0")/../.."
mkdir -p data/updates
cp -r "$src"/. data/updates/
{
  echo '<?xml version="1.0" encoding="utf-8"?>'
  echo '<manifest>'
  (cd "$src" && find . -type f | sed 's|^\./||' | sort) | while read -r f; do
    echo "  <file path=\"${f//\//\\}\" hash=\"sha256:$(sha256sum "$src/$f" | cut -d' ' -f1)\" size=\"$(stat -c %s "$src/$f")\" />"
  done
  echo '</manifest>'
} > data/updates/manifest.xml
