#!/usr/bin/env bash
# Starts HybridWin under Mono (see README). With --unit sut|akz|eco|none, the unit stand-in is on
# COM1 ("none": the port is there and nothing answers); after the family, --vlc KIND puts the unit's
# VLC sender in place for the FTDI driver stand-in (unit-link.sh vlc KIND changes what it sends).
set -eu
cd "$(dirname "$0")"
root=$PWD
dir=$PWD/src/bin/Debug/net48
[ -f "$dir/HybridWin.exe" ] && [ -f stubs/Unit/bin/Debug/net48/HybridWinUnit.exe ] || dotnet build tests/HybridWin.Tests.vbproj -nologo -v q
conf="${XDG_CONFIG_HOME:-$HOME/.config}/HybridWin/HybridWin"
mkdir -p "$conf"
[ -f "$conf/HybridWin.ini" ] || cp src/HybridWin.ini "$conf/"
if [ "${1:-}" = --unit ]; then
    if [ "$2" = none ]; then eval "$("$root"/stubs/unit-link.sh nounit "$dir" 1)"; else eval "$("$root"/stubs/unit-link.sh start "$dir" 1 --family "$2" "${@:3}")"; fi
    trap 'eval "$("$root"/stubs/unit-link.sh stop 1)"' EXIT
fi
cd "$dir"
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then mono HybridWin.exe; else xvfb-run -a -s "-screen 0 1280x1024x24" mono HybridWin.exe; fi
