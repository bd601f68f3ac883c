#!/bin/bash
# Builds the program, its stand-ins and the tests, then runs the tests under Mono in a virtual
# X server with the adapter stand-in loaded. Prints "N passed, N failed" from the runner's summary.
set -eo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/Draviro.Tests -c Release -nologo -v q
out=$PWD/tests/Draviro.Tests/bin/Release/net48
# The adapter stand-in is loaded from a folder of its own: the checkout may lie on a noexec mount.
lib=$(mktemp -d)
gcc -shared -fPIC -O2 -o "$lib/libftd2xx.so" stubs/ftd2xx/ftd2xx.c -ldl
runner=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48)
cd "$out"
set +e
# -verbose names each test as it starts; a run that stalls is ended after 40 minutes.
MONO_IOMAP=all LD_PRELOAD="$lib/libftd2xx.so" LD_LIBRARY_PATH="$lib" timeout -k 30 2400 xvfb-run -a -s "-screen 0 1280x1024x24" \
  mono "$runner/xunit.console.exe" Draviro.Tests.dll -parallel none -noshadow -verbose "$@" 2>&1 | tee "$out/test-output.txt"
status=${PIPESTATUS[0]}
set -e
summary=$(grep -E "Total: [0-9]+" "$out/test-output.txt" | tail -1)
total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$summary")
failed=$(( $(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$summary") + $(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$summary") ))
skipped=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$summary")
echo "$((total - failed - skipped)) passed, $failed failed, $skipped skipped"
exit $status
