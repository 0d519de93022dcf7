#!/usr/bin/env bash
# Builds the test project and runs it with the xunit console runner on Mono under Xvfb.
# Prints one closing line "N passed, N failed"; exits non-zero when a test fails.
set -u
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build Tests.vbproj -nologo -v q || exit 1
mkdir -p ../stubs/bin
gcc -shared -fPIC -o ../stubs/bin/ptyshim.so ../stubs/ptyshim.c -ldl || exit 1
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
xvfb-run -a env LD_PRELOAD="$PWD/../stubs/bin/ptyshim.so" mono "$runner" bin/Debug/net48/Tests.dll -noshadow -parallel none | tee /tmp/xunit.out
summary=$(grep -E "Total: [0-9]+" /tmp/xunit.out | tail -1)
total=$(echo "$summary" | sed -E 's/.*Total: ([0-9]+).*/\1/')
failed=$(echo "$summary" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
errors=$(echo "$summary" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
skipped=$(echo "$summary" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
[ -n "$total" ] || { echo "0 passed, 1 failed"; exit 1; }
echo "$((total - failed - skipped)) passed, $((failed + errors)) failed"
[ "$failed" = 0 ] && [ "$errors" = 0 ]
