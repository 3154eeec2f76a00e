#!/usr/bin/env bash
# Builds the program and starts it under Mono. Uses the current display, or a virtual one
# (xvfb-run) when there is none. Arguments are passed on (a document file to open).
cd "$(dirname "$0")"
dotnet build 001_WELDATIA/src/App.vbproj -v q -nologo || exit 1
export MONO_IOMAP=all
# Mono's X input method sends the message box a character it fails on; the program takes no IME input here.
export MONO_WINFORMS_XIM_STYLE=disabled
exe=001_WELDATIA/src/bin/Debug/net48/WELDATIA.exe
if [ -n "$DISPLAY" ]; then exec mono "$exe" "$@"; else exec xvfb-run -a mono "$exe" "$@"; fi
