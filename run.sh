#!/usr/bin/env bash
# Starts a program after build.sh: "./run.sh LanreTec" starts the oven stand-in and LanreTec with
# the tag reader stand-in; "./run.sh COClient" starts the test client. Both run under Xvfb where no
# display is set. The column tag is the file TSLF_TAG_FILE (default /tmp/coltag.bin).
set -euo pipefail
cd "$(dirname "$0")"
root="$PWD"
export MONO_IOMAP=all
if [ -z "${DISPLAY:-}" ]; then set -- xvfb-run -a -s "-screen 0 1280x1024x24" "$@"; fi
case "${!#}" in
  LanreTec)
    source stubs/oven/start-oven.sh
    export LD_LIBRARY_PATH="$root/stubs/bin${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
    export LD_PRELOAD="$OVEN_PRELOAD" TSLF_TAG_FILE="${TSLF_TAG_FILE:-/tmp/coltag.bin}"
    cd 002_LanreTec/src/bin/Debug ;;
  COClient)
    cd 001_COClient/src/bin/Debug ;;
  *) echo "usage: $0 LanreTec|COClient" >&2; exit 2 ;;
esac
exec "${@:1:$#-1}" mono "${!#}.exe"
