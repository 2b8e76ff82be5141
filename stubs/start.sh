#!/bin/bash
# Starts SELL: bash stubs/start.sh [screen] [customer]. Sets up this machine, builds, then runs
# SELL.exe under Mono from the working folder run/.
. "$(dirname "${BASH_SOURCE[0]}")/setup.sh"
dotnet build "$SELL_ROOT/src/SELL.vbproj" -nologo -v q || exit 1
cd "$SELL_RUN" && MONO_IOMAP=all exec mono "$SELL_ROOT/src/bin/Debug/net48/SELL.exe" "$@"
