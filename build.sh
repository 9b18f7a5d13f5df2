#!/usr/bin/env bash
# Builds ICOLib, COClient, LanreTec, the stand-ins and the tests, then runs the tests
# (under Xvfb where no display is set). With --no-test it only builds.
set -euo pipefail
cd "$(dirname "$0")"
mkdir -p stubs/bin
gcc -shared -fPIC -Wall -O2 -o stubs/bin/TS_LF_SDK.DLL stubs/tslf/tslf.c
gcc -shared -fPIC -Wall -O2 -o stubs/bin/libmodemlines.so stubs/oven/modemlines.c -ldl
dotnet build COOven.slnx -nologo -v q
[ "${1:-}" = "--no-test" ] && exit 0
export MONO_IOMAP=all LD_LIBRARY_PATH="$PWD/stubs/bin${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
export LD_PRELOAD="$PWD/stubs/bin/libmodemlines.so"
if [ -z "${DISPLAY:-}" ]; then set -- xvfb-run -a -s "-screen 0 1280x1024x24"; else set --; fi
# The window's tests run in a test process of their own: under Mono, a control the other tests make
# on the runner's thread first stalls the window's remote calls later.
"$@" dotnet test COOven.slnx --no-build -nologo --logger "console;verbosity=normal" --filter "FullyQualifiedName!~WindowTests"
"$@" dotnet test COOven.slnx --no-build -nologo --logger "console;verbosity=normal" --filter "FullyQualifiedName~WindowTests"
