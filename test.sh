#!/usr/bin/env bash
# Builds Suite.sln, then runs the tests under Mono and Xvfb, each test class in a process of its own with a new empty
# HOME (the classes start the programs' forms in-process, and Mono's WinForms keeps one X connection per process).
cd "$(dirname "$0")" || exit 1
dotnet build Suite.sln -nologo -v q -clp:ErrorsOnly || exit 1
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
cp -f "$packages"/xunit.runner.console/2.9.3/tools/net472/* bin/
classes=$(grep -ho "^Public Class [A-Za-z0-9_]*Tests\b" tests/Suite.Tests/*.vb | awk '{print $3}' | sort)
total=0; failed=0; skipped=0
for c in $classes; do
  # A class whose run did not finish (Mono's X11 layer can hang on a window that another process just closed) gets
  # one more run; a class gets at most 5 minutes, so that nothing holds CI.
  for try in 1 2; do
    log=$(mktemp)
    HOME=$(mktemp -d) MONO_IOMAP=all timeout -k 10 300 xvfb-run -a -s "-screen 0 1280x1024x24" \
        mono bin/xunit.console.exe bin/Suite.Tests.dll -noappdomain -parallel none -verbose -class "Suite.Tests.$c" "$@" 2>&1 |
        tee "$log" | grep --line-buffered -v "\[PASS\]\|\[FINISHED\]\|^ALSA lib"
    summary=$(grep -Eo "Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+" "$log" | tail -1)
    rm -f "$log"
    [ -n "$summary" ] && break
  done
    read -r t e f s < <(echo "$summary" | grep -Eo "[0-9]+" | tr '\n' ' ')
    if [ -z "$t" ]; then echo "$c: no summary (the run did not finish)"; failed=$((failed + 1)); continue; fi
    total=$((total + t)); failed=$((failed + e + f)); skipped=$((skipped + s))
done
echo "$((total - failed - skipped)) passed, $failed failed, $skipped skipped"
[ "$failed" -eq 0 ] && [ "$total" -gt 0 ]
