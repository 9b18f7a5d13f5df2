#!/usr/bin/env bash
# Starts the column oven's stand-in in the background: a socat pty pair, OVEN_PORT (/dev/ttyUSB7,
# the port LanreTec lists and opens) and OVEN_STUB_SIDE (/tmp/oven-stub), with the stand-in
# (stubs/bin/OvenStub.exe, built by build.sh) on the second; its output goes to OVEN_LOG.
# LanreTec needs the modem-line shim preloaded: run it as  LD_PRELOAD=$OVEN_PRELOAD mono ...
# Sourced, this exports OVEN_PRELOAD; run, it prints it. A second start ends the first one's pair.
bin="$(cd "$(dirname "${BASH_SOURCE[0]}")/../bin" && pwd)"
OVEN_PORT="${OVEN_PORT:-/dev/ttyUSB7}"
OVEN_STUB_SIDE="${OVEN_STUB_SIDE:-/tmp/oven-stub}"
OVEN_LOG="${OVEN_LOG:-/tmp/oven-stub.log}"
pids=/tmp/oven-stand-in.pids
[ -f "$pids" ] && kill $(cat "$pids") 2>/dev/null && sleep 0.5
socat pty,raw,echo=0,link="$OVEN_PORT" pty,raw,echo=0,link="$OVEN_STUB_SIDE" &
echo $! > "$pids"
for _ in $(seq 50); do [ -e "$OVEN_PORT" ] && [ -e "$OVEN_STUB_SIDE" ] && break; sleep 0.1; done
mono "$bin/OvenStub.exe" "$OVEN_STUB_SIDE" > "$OVEN_LOG" 2>&1 &
echo $! >> "$pids"
export OVEN_PRELOAD="$bin/libmodemlines.so"
echo "Oven stand-in on $OVEN_PORT (log $OVEN_LOG); start LanreTec with LD_PRELOAD=$OVEN_PRELOAD"
