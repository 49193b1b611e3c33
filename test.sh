#!/usr/bin/env bash
# Builds everything, then runs the tests under Mono and Xvfb with a fresh settings folder.
set -euo pipefail
cd "$(dirname "$0")"
bash build.sh
. ./env.sh
export XDG_CONFIG_HOME="$(mktemp -d)"
export HOME="$XDG_CONFIG_HOME"
xvfb-run -a -s "-screen 0 1280x1024x24" mono tests/bin/Debug/net48/streamRecorder.Tests.exe "$@"
