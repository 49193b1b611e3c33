#!/usr/bin/env bash
# Builds playerLib, the stand-ins in stubs/, the program and its tests.
set -euo pipefail
cd "$(dirname "$0")"
bash stubs/native/build-native.sh
dotnet build stubs/player/PlayerStandIn.csproj -nologo -v q -clp:ErrorsOnly
dotnet build tests/streamRecorder.Tests.vbproj -nologo -v q -clp:ErrorsOnly
