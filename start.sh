#!/usr/bin/env bash
# Starts HybridWin under Mono (see README).
set -eu
cd "$(dirname "$0")"
exe=src/bin/Debug/net48/HybridWin.exe
[ -f "$exe" ] || dotnet build src/HybridWin.vbproj -nologo -v q
conf="${XDG_CONFIG_HOME:-$HOME/.config}/HybridWin/HybridWin"
mkdir -p "$conf"
[ -f "$conf/HybridWin.ini" ] || cp src/HybridWin.ini "$conf/"
cd "$(dirname "$exe")"
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then exec mono HybridWin.exe; else exec xvfb-run -a -s "-screen 0 1280x1024x24" mono HybridWin.exe; fi
