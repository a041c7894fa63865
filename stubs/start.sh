#!/bin/bash
# The README's start command: builds the program and the stand-ins, starts Xvfb when no display is
# set, starts the radio stand-in in run/ and then the program under Mono with its working directory
# run/. Arguments go to the program (/f shows the factory button); RADIO_FWREV=50.02 passes that
# firmware revision on to the radio stand-in (50.01 when unset). When the program exits, the
# radio stand-in (and an Xvfb started here) is stopped.
set -e
source "$(dirname "${BASH_SOURCE[0]}")/env.sh"
cd "$LANRADOR_ROOT"

dotnet build -v q src/LANRADOR.vbproj
for p in stubs/*/*.vbproj; do dotnet build -v q "$p"; done
bash stubs/printer.sh

PIDS=""
trap 'for p in $PIDS; do kill $p 2>/dev/null; wait $p 2>/dev/null; done' EXIT
if [ -z "$DISPLAY" ]; then
    rm -f run/xvfb.display
    Xvfb -displayfd 3 -screen 0 1280x1024x24 3>run/xvfb.display >/dev/null 2>&1 &
    PIDS="$!"
    until [ -s run/xvfb.display ]; do sleep 0.1; done
    export DISPLAY=":$(cat run/xvfb.display)"
    echo "Xvfb on $DISPLAY"
fi

cd run
if [ -f ../stubs/Radio/bin/Debug/net48/Radio.exe ]; then
    mono ../stubs/Radio/bin/Debug/net48/Radio.exe ../src/bin/Debug/net48 &
    PIDS="$! $PIDS"
fi
mono ../src/bin/Debug/net48/LANRADOR.exe "$@"
