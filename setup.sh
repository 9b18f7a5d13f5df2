#!/usr/bin/env bash
# Installs what building, running and testing need on a new machine (Debian, with the .NET SDK).
set -euo pipefail
need=""
for p in mono-complete xvfb xauth socat gcc; do
  dpkg -s "$p" >/dev/null 2>&1 || need="$need $p"
done
if [ -n "$need" ]; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y $need
fi
