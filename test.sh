#!/usr/bin/env bash
# Builds every part and runs the tests under Mono with a virtual display. Prints a closing
# "N passed, N failed" line and keeps dotnet test's exit code.
cd "$(dirname "$0")"
export MONO_IOMAP=all
# Mono's X input method sends the message box a character it fails on; the program takes no IME input here.
export MONO_WINFORMS_XIM_STYLE=disabled
dotnet build WELDATIA.sln || exit 1
log=$(mktemp)
timeout 2400 xvfb-run -a dotnet test tests/Tests.vbproj --no-build 2>&1 | tee "$log"
rc=${PIPESTATUS[0]}
passed=$(grep -Eo 'Passed: +[0-9]+' "$log" | awk '{s+=$2} END {print s+0}')
failed=$(grep -Eo 'Failed: +[0-9]+' "$log" | awk '{s+=$2} END {print s+0}')
rm -f "$log"
echo "${passed:-0} passed, ${failed:-0} failed"
if [ "${passed:-0}" = "0" ] && [ "$rc" = "0" ]; then exit 1; fi
exit $rc
