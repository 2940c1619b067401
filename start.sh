#!/usr/bin/env bash
# Starts RalleLio as its users do: builds it, lays the stand-ins out beside it, starts the update
# server stand-in and the PDF printer, and runs the menu under Mono (under Xvfb without a display).
# Usage: ./start.sh [login]
set -e
root=$(cd "$(dirname "$0")" && pwd)
dotnet build "$root/src/RalleLio.vbproj" -nologo -v q >/dev/null
out="$root/src/bin/Debug/net48"
bash "$root/stubs/modules.sh" "$out"
bash "$root/stubs/UpdateServer/start.sh"
bash "$root/stubs/printer.sh" 2>/dev/null || true
export LANG=nl_NL.UTF-8 MONO_IOMAP=all MONO_HELP_VIEWER="$root/stubs/help-viewer.sh" HELP_LOG="$out/help.log"
cd "$out"
if [ -n "$DISPLAY" ]; then
    exec mono RalleLio.exe "$@"
fi
exec xvfb-run -a -s "-screen 0 1280x800x24" mono RalleLio.exe "$@"
