#!/usr/bin/env bash
# Builds every project, then runs each test assembly under Mono in one Xvfb, one process each,
# and ends with the line "N passed, N failed".
set -u
cd "$(dirname "$0")"
[ -n "${TEST_XVFB:-}" ] || TEST_XVFB=1 exec xvfb-run -a -s "-screen 0 1280x1024x24" "$0" "$@"
dotnet build build.proj -nologo -v q || { echo "0 passed, 1 failed"; exit 1; }
runner=$(ls "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
export MONO_IOMAP=all
passed=0 failed=0
# An assembly has 5 minutes; a run that Mono's crash reporter hangs is ended then.
run() { timeout -k 10 300 mono "$runner" "$1" -parallel none -noappdomain 2>&1; }
for dll in tests/*/bin/Debug/*.Tests.dll; do
    out=$(run "$dll")
    # Where the X server did not take the connection at once, or the runtime crashed natively in
    # the graphics libraries (seen rarely under Xvfb) or hung, the assembly runs again.
    if echo "$out" | grep -qE 'Could not open display|Native Crash Reporting' || ! echo "$out" | grep -q 'Total: '; then
        sleep 2; out=$(run "$dll")
    fi
    echo "$out"
    line=$(echo "$out" | grep -E '^ +[^ ]+ +Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+' | tail -1)
    if [ -z "$line" ]; then failed=$((failed + 1)); continue; fi
    total=$(echo "$line" | sed -E 's/.*Total: ([0-9]+).*/\1/')
    bad=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+), Failed: ([0-9]+), Skipped: ([0-9]+).*/\1 + \2 + \3/')
    bad=$((bad))
    passed=$((passed + total - bad)) failed=$((failed + bad))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
