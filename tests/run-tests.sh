#!/usr/bin/env bash
# Builds the program, the stand-ins and the tests, then runs the tests under Mono in Xvfb.
# Ends with a line "N passed, N failed".
set -u
cd "$(dirname "$0")/.."
dotnet build tests/HybridWin.Tests.vbproj -nologo -v q || exit 1
nuget=$(dotnet nuget locals global-packages -l | sed 's/^[^:]*: *//')
out=tests/bin/Debug/net48
# the tests start the unit stand-in's link themselves (stubs/unit-link.sh); the program opens the pty
export MONO_IOMAP=all XDG_CONFIG_HOME XDG_DESKTOP_DIR LD_PRELOAD=$PWD/stubs/Unit/bin/Debug/net48/libptyshim.so
XDG_CONFIG_HOME=$(mktemp -d)
# Mono's file dialogs open in the desktop folder when no folder is set, and a bare machine has none
XDG_DESKTOP_DIR=$XDG_CONFIG_HOME
log=$(mktemp)
# a run that hangs (a native crash of Mono waits in its crash reporter) ends after 20 minutes
(cd "$out" && xvfb-run -a -s "-screen 0 1280x1024x24" timeout -k 10 1200 mono "$nuget/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    HybridWin.Tests.exe -parallel none -noshadow "$@") 2>&1 | tee "$log"
sum=$(grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*, Skipped: [0-9]*' "$log" | tail -1)
read -r total errors failed skipped <<<"$(echo "$sum" | grep -o '[0-9]\+' | tr '\n' ' ')"
rm -rf "$XDG_CONFIG_HOME" "$log"
if [ -z "${total:-}" ]; then echo "0 passed, 1 failed"; exit 1; fi
echo "$((total - errors - failed - skipped)) passed, $((errors + failed)) failed"
[ $((errors + failed)) -eq 0 ] && [ "$total" -gt 0 ]
