#!/usr/bin/env bash
# Starts the program under Mono; without a display it uses Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
. ./env.sh
exe=streamRecorder/src/bin/Debug/net48/streamRecorder.exe
if [ -n "${DISPLAY:-}" ]; then exec mono "$exe" "$@"; fi
exec xvfb-run -a -s "-screen 0 1280x1024x24" mono "$exe" "$@"
