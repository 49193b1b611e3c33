# Sourced by start.sh and test.sh: what Mono and the stand-ins in stubs/ need.
here="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
export MONO_IOMAP=all
export PATH="$here/stubs/programs:$PATH"
export LD_LIBRARY_PATH="$here/stubs/native/bin${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
export PLAYER_STANDIN="$here/stubs/player/bin/PlayerStandIn.dll"
