#!/usr/bin/env bash
# Builds the test project and runs it with the xunit console runner on Mono under Xvfb (the pty shim
# preloaded into Mono only, so the tests can open the controller stand-in's pseudo-terminal).
# Prints one closing line "N passed, N failed"; exits non-zero when a test fails.
set -u
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build Tests.vbproj -nologo -v q || exit 1
mkdir -p ../stubs/bin
gcc -shared -fPIC -o ../stubs/bin/ptyshim.so ../stubs/ptyshim.c -ldl || exit 1
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
# Xvfb picks a free display itself (-displayfd), so stale locks or sockets of earlier servers do not matter
display_file=$(mktemp)
Xvfb -displayfd 3 -screen 0 1280x1024x24 -nolisten tcp 3>"$display_file" 2>/dev/null &
xvfb_pid=$!
trap 'kill $xvfb_pid 2>/dev/null; rm -f "$display_file"' EXIT
for i in $(seq 100); do [ -s "$display_file" ] && break; sleep 0.1; done
export DISPLAY=:$(cat "$display_file")
LD_PRELOAD="$PWD/../stubs/bin/ptyshim.so" mono "$runner" bin/Debug/net48/Tests.dll -noshadow -parallel none | tee /tmp/xunit.out
summary=$(grep -E "Total: [0-9]+" /tmp/xunit.out | tail -1)
total=$(echo "$summary" | sed -E 's/.*Total: ([0-9]+).*/\1/')
failed=$(echo "$summary" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
errors=$(echo "$summary" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
skipped=$(echo "$summary" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
[ -n "$total" ] || { echo "0 passed, 1 failed"; exit 1; }
echo "$((total - failed - skipped)) passed, $((failed + errors)) failed"
[ "$failed" = 0 ] && [ "$errors" = 0 ]
