#!/usr/bin/env bash
# Builds and starts the program under Mono. Without a DISPLAY it starts Xvfb on :99 first.
# STXCON_DRIVES may name another drive file for the engine stand-in; arguments go to the program.
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD
dotnet build 002_SeaToolsforWindows/src -nologo -v q -clp:ErrorsOnly
if [ -z "${DISPLAY:-}" ]; then
    export DISPLAY=:99
    pgrep -f "Xvfb :99" >/dev/null || { Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 & sleep 1; }
fi
export MONO_IOMAP=all PATH="$root/stubs/tools:$PATH"
cd 002_SeaToolsforWindows/src/bin/Debug
exec mono SeaToolsforWindows.exe "$@"
