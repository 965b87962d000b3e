#!/bin/sh
# Builds the program and its tests, then runs the tests under Mono and Xvfb with the stand-ins
# from stubs/. Ends with a line "N passed, N failed".
set -e
root=$(cd "$(dirname "$0")/.." && pwd)
dotnet build "$root/tests/Conversions.Tests/Conversions.Tests.vbproj" -nologo -v q
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
export NUMBER_OF_PROCESSORS="$(nproc)" MONO_REGISTRY_PATH="$root/stubs/registry" MONO_IOMAP=all
export FONTCONFIG_FILE="$root/stubs/fonts.conf"
export PATH="$root/stubs/bin:$PATH" CONVERSIONS_BROWSER_LOG="${TMPDIR:-/tmp}/conversions-urls.txt"
log="${TMPDIR:-/tmp}/conversions-tests.log"
# The runner sits beside the program, so Application.StartupPath finds License.rtf and ContactUs.rtf.
out="$root/tests/Conversions.Tests/bin/Debug/net48"
cp "$packages/xunit.runner.console/2.9.3/tools/net48/"* "$out/"
set +e
timeout 900 xvfb-run -a mono "$out/xunit.console.exe" "$out/Conversions.Tests.dll" -noshadow -parallel none 2>&1 | tee "$log"
status=$?
set -e
summary=$(grep -Eo 'Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+' "$log" | tail -1)
total=$(echo "$summary" | sed -E 's/Total: ([0-9]+).*/\1/')
errors=$(echo "$summary" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
failed=$(echo "$summary" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
skipped=$(echo "$summary" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
[ -n "$summary" ] || { echo "0 passed, 1 failed"; exit 1; }
echo "$((total - errors - failed - skipped)) passed, $((errors + failed)) failed, $skipped skipped"
[ "$status" -eq 0 ] && [ $((errors + failed)) -eq 0 ]
