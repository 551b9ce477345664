#!/usr/bin/env bash
# Builds the library, the program and the tests, starts the printer stand-in, then runs every test under
# Mono on a virtual display.
# The last line is "N passed, N failed"; the exit code is non-zero on a build error or a failed test.
cd "$(dirname "$0")/.." || exit 1
dotnet build tests/VehManager.Tests.vbproj -nologo -v q 2>&1 | grep -E "error|Build succeeded" | sort -u
[ "${PIPESTATUS[0]}" = 0 ] || { echo "0 passed, 1 failed"; exit 1; }
bash stubs/printer/start.sh || echo "the printer stand-in did not start: the print tests will fail"
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
export MONO_IOMAP=all
# Mono's file dialog opens in the folder it last used, kept in ~/.mono: each run starts from a new home, as on a
# new machine, so a folder that a run before used and that is gone since cannot leave the dialog in a virtual one.
export HOME=$(mktemp -d)
log=$(mktemp)
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" tests/bin/Debug/net48/VehManager.Tests.dll -noappdomain -nocolor "$@" 2>&1 | tee "$log"
rc=${PIPESTATUS[0]}
line=$(grep -E "Total: [0-9]+" "$log" | tail -1)
total=$(echo "$line" | sed -E 's/.*Total: ([0-9]+).*/\1/'); failed=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
errors=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
[ -n "$line" ] || { total=0; failed=1; errors=0; }
echo "$((total - failed)) passed, $((failed + errors)) failed"
[ "$rc" = 0 ] && [ "$((failed + errors))" = 0 ]
