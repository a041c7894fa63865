#!/bin/bash
# Builds the program, the stand-ins and the tests, then runs every test under Mono and Xvfb.
# Closes with the line "N passed, N failed".
set -e
cd "$(dirname "$0")/.."
ROOT=$PWD
[ -f stubs/env.sh ] && source stubs/env.sh
[ -f stubs/printer.sh ] && bash stubs/printer.sh
for p in stubs/*/*.vbproj; do [ -f "$p" ] && dotnet build -v q "$p"; done
dotnet build -v q tests/LANRADOR.Tests.vbproj
if [ -z "$DISPLAY" ]; then
    Xvfb :77 -screen 0 1280x1024x24 >/dev/null 2>&1 &
    XVFB=$!
    export DISPLAY=:77
    sleep 1
fi
# the runner sits beside the program, so Application.StartupPath holds the model defaults
OUT=tests/bin/Debug/net48
cp ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.* $OUT/
LOG=$(mktemp)
set +e
mono $OUT/xunit.console.exe $OUT/LANRADOR.Tests.dll -parallel none -noshadow | tee $LOG
RC=${PIPESTATUS[0]}
[ -n "$XVFB" ] && kill $XVFB
SUMMARY=$(grep -E "Total: [0-9]+" $LOG | tail -1)
TOTAL=$(echo "$SUMMARY" | sed -E 's/.*Total: ([0-9]+).*/\1/')
FAILED=$(echo "$SUMMARY" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
ERRORS=$(echo "$SUMMARY" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
SKIPPED=$(echo "$SUMMARY" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
FAILED=$(( ${FAILED:-0} + ${ERRORS:-0} ))
echo "$(( ${TOTAL:-0} - FAILED - ${SKIPPED:-0} )) passed, $FAILED failed"
[ -n "$TOTAL" ] && [ "$TOTAL" -gt 0 ] && [ "$RC" -eq 0 ]
