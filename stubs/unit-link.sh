#!/bin/bash
# Link between HybridWin under Mono and the unit stand-in (stubs/Unit, a stand-in for the
# hydraulic controller unit): a pseudo-terminal pair made by socat, the stand-in on one end, and
# COM<n> symlinks to the other end in the exe folder, in every folder below it and in the current
# folder (the program opens the relative name "COM<n>" from whatever folder is current). Also
# builds (with stubs/Unit) the LD_PRELOAD library (stubs/ptyshim) that lets Mono's SerialPort open a pty.
#
#   eval "$(stubs/unit-link.sh start EXEDIR [N] [unit options])"  e.g. --family akz --journal j.txt
#        --vlc KIND: the unit also sends its VLC frames of KIND (stubs/Unit/Vlc.vb) on a pty of its
#        own, which the program reads through the FTDI driver stand-in (stubs/ftd2xx)
#   stubs/unit-link.sh vlc KIND [N]                  the unit sends KIND from now on (off: nothing)
#   eval "$(stubs/unit-link.sh nounit EXEDIR [N])"   the port exists, nothing answers
#   eval "$(stubs/unit-link.sh stop [N])"            ends what start made and removes the links
# start prints export lines: LD_PRELOAD, UNIT_LINK_PIDS (socat and the unit), UNIT_LINK_PTY,
# UNIT_LINK_RUN (folder with the socat and unit logs); with --vlc FTD2XX_DEVICE, FTD2XX_SERIAL and
# FTD2XX_DESCRIPTION for the driver stand-in.
set -e
here=$(cd "$(dirname "$0")" && pwd)
cmd=$1
shift || true

case "$cmd" in
start|nounit)
    [ -d "$1" ] || { echo "usage: $0 start|nounit EXEDIR [N] [unit options]" >&2; exit 2; }
    exe=$(cd "$1" && pwd); shift
    n=1
    if [[ "$1" =~ ^[0-9]+$ ]]; then n=$1; shift; fi
    run=${TMPDIR:-/tmp}/unit-link-$n
    [ -e "$run" ] && { echo "$run exists: link COM$n already started (stop it first)" >&2; exit 1; }
    mkdir -p "$run"

    unit=$here/Unit/bin/Debug/net48/HybridWinUnit.exe
    shim=$here/Unit/bin/Debug/net48/libptyshim.so
    [ -f "$shim" ] || (cd "$here/Unit" && dotnet build -nologo -v q >&2)

    socat -d -d pty,raw,echo=0,link="$run/prog" pty,raw,echo=0,link="$run/unit" </dev/null >/dev/null 2>"$run/socat.log" &
    pids=$!
    for _ in $(seq 50); do [ -e "$run/prog" ] && [ -e "$run/unit" ] && break; sleep 0.1; done
    pty=$(readlink -f "$run/prog")

    vlc= opts=()
    while [ $# -gt 0 ]; do
        if [ "$1" = --vlc ]; then
            vlc=$run/vlc-prog
            echo "$2" >"$run/vlc-switch"
            opts+=(--vlc-device "$vlc" --vlc-switch "$run/vlc-switch")
            shift
        else
            opts+=("$1")
        fi
        shift
    done

    if [ "$cmd" = start ]; then
        mono "$unit" "$run/unit" "${opts[@]}" </dev/null >"$run/unit.log" 2>&1 &
        pids="$pids $!"
        for _ in $(seq 100); do grep -q '^ready' "$run/unit.log" 2>/dev/null && break; kill -0 $! 2>/dev/null || break; sleep 0.1; done
        if ! grep -q '^ready' "$run/unit.log"; then
            cat "$run/unit.log" >&2; kill $pids 2>/dev/null || true; rm -rf "$run"; exit 1
        fi
    fi
    echo "$pids" >"$run/pids"

    { find "$exe" -type d; pwd; } | sort -u | while read -r d; do
        ln -sfn "$pty" "$d/COM$n" && echo "$d/COM$n"
    done >"$run/links"

    echo "export LD_PRELOAD=$shim${LD_PRELOAD:+:$LD_PRELOAD}"
    echo "export UNIT_LINK_PIDS=\"$pids\" UNIT_LINK_PTY=$pty UNIT_LINK_RUN=$run"
    [ -z "$vlc" ] || echo "export FTD2XX_DEVICE=$vlc FTD2XX_SERIAL=HWVLC001 FTD2XX_DESCRIPTION=\"VLC receiver\""
    ;;
vlc)
    run=${UNIT_LINK_RUN:-${TMPDIR:-/tmp}/unit-link-${2:-1}}
    [ -f "$run/vlc-switch" ] || { echo "no VLC link at $run" >&2; exit 1; }
    echo "$1" >"$run/vlc-switch"
    ;;
stop)
    run=${UNIT_LINK_RUN:-${TMPDIR:-/tmp}/unit-link-${1:-1}}
    [ -d "$run" ] || { echo "no link at $run" >&2; exit 1; }
    for p in $(cat "$run/pids" 2>/dev/null); do kill "$p" 2>/dev/null || true; done
    while read -r l; do if [ -L "$l" ]; then rm -f "$l"; fi; done <"$run/links"
    rm -rf "$run"
    shim=$here/Unit/bin/Debug/net48/libptyshim.so
    rest=$(echo "${LD_PRELOAD:-}" | tr ':' '\n' | grep -vxF "$shim" | paste -sd: -)
    if [ -n "$rest" ]; then echo "export LD_PRELOAD=$rest"; else echo "unset LD_PRELOAD"; fi
    echo "unset UNIT_LINK_PIDS UNIT_LINK_PTY UNIT_LINK_RUN FTD2XX_DEVICE FTD2XX_SERIAL FTD2XX_DESCRIPTION"
    ;;
*)
    echo "usage: $0 start EXEDIR [N] [unit options] | nounit EXEDIR [N] | vlc KIND [N] | stop [N]" >&2
    exit 2
    ;;
esac
