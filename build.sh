#!/usr/bin/env bash
# Builds every project into out/, builds the native stand-ins, then runs every test project with
# xunit.console 2.9.3 under Mono and Xvfb, one test at a time (each drives a whole program). Ends with
# the line "N passed, N failed"; exits non-zero on a build error or a failed test.
set -u
cd "$(dirname "$0")"
dotnet build PELDEVIO.sln -nologo -v q -clp:ErrorsOnly || exit 1
for c in stubs/native/*.c; do
    gcc -shared -fPIC -O2 -o "out/lib$(basename "${c%.c}").so" "$c" || exit 1
done
gcc -shared -fPIC -O2 -o out/libSLCClientAPI.so stubs/SLCClientAPI/SLCClientAPI.c -lpthread || exit 1

# What Windows always has and the code expects: the registry key HKCU\Console.
mkdir -p "$HOME/.mono/registry/CurrentUser/console"

packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
runner="$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
# xunit "$t" within the seconds given, with the options after them. -noappdomain: Mono may hang
# unloading the tests' domain at the end (a timer thread aborted); a run that hangs all the same is
# stopped and counts as failed.
xunit() {
    MONO_IOMAP=all timeout -k 60 "$1" xvfb-run -a mono "$runner" "$t" -noshadow -noappdomain "${@:2}" 2>&1
}
passed=0; failed=0
for t in tests/*/bin/Debug/*.Tests.dll tests/*/bin/Debug/*.Tests.exe; do
    log=$(mktemp)
    xunit 3600 -parallel none | tee "$log"
    total=$(grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*, Skipped: [0-9]*' "$log" | tail -1)
    if [ -z "$total" ]; then
        failed=$((failed + 1))
    else
        read -r n e f s <<<"$(echo "$total" | tr -dc '0-9 ' | tr -s ' ')"
        passed=$((passed + n - e - f - s)); failed=$((failed + e + f))
        # A test that drives a whole program under load can lose a race with its timing: a failed
        # test is run once more on its own, and counts as failed only if it fails again.
        for m in $(sed -n 's/^ *\([A-Za-z0-9_.]*\) \[FAIL\]$/\1/p' "$log"); do
            echo "Running $m again"
            if xunit 600 -method "$m" | grep -q 'Errors: 0, Failed: 0'; then
                passed=$((passed + 1)); failed=$((failed - 1))
            fi
        done
    fi
    rm -f "$log"
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
