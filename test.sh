#!/usr/bin/env bash
# Builds Suite.sln, then runs the tests under Mono and Xvfb with a new empty HOME.
cd "$(dirname "$0")" || exit 1
dotnet build Suite.sln -nologo -v q -clp:ErrorsOnly || exit 1
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
cp -f "$packages"/xunit.runner.console/2.9.3/tools/net472/* bin/
log=$(mktemp)
# A test left waiting on a dialog must not hold CI: the whole run gets at most 50 minutes.
HOME=$(mktemp -d) MONO_IOMAP=all timeout -k 10 3000 xvfb-run -a -s "-screen 0 1280x1024x24" \
    mono bin/xunit.console.exe bin/Suite.Tests.dll -noappdomain -parallel none -verbose "$@" 2>&1 | tee "$log" |
    grep --line-buffered -v "\[PASS\]\|\[FINISHED\]\|^ALSA lib"
summary=$(grep -Eo "Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+" "$log" | tail -1)
rm -f "$log"
read -r total errors failed skipped < <(echo "$summary" | grep -Eo "[0-9]+" | tr '\n' ' ')
if [ -z "$total" ]; then echo "0 passed, 1 failed"; exit 1; fi
echo "$((total - errors - failed - skipped)) passed, $((failed + errors)) failed, $skipped skipped"
[ "$((failed + errors))" -eq 0 ] && [ "$total" -gt 0 ]
