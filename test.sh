#!/usr/bin/env bash
# The one command that builds every part and runs all tests under Mono (Xvfb for the windows;
# -noreset, or the exit of the last program on the display resets it under the next one to open a window).
# Its last line is the runner's totals: "N passed, N failed".
set -u
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build crm.sln -nologo -v q -clp:ErrorsOnly || { echo "0 passed, 1 failed"; exit 1; }
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
results=$(mktemp -d)
crashed=0
for dll in tests/*/bin/Debug/*.Tests.dll; do
  xml="$results/$(basename "$dll").xml"
  HOME=$(mktemp -d) timeout 1800 xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" mono "$runner" "$dll" -noshadow -noappdomain -xml "$xml"
  [ -s "$xml" ] || { echo "$dll: the runner wrote no results"; crashed=$((crashed + 1)); }
done
sum() { cat "$results"/*.xml 2>/dev/null | grep -o "<assembly [^>]*" | grep -o " $1=\"[0-9]*\"" | grep -o "[0-9]*" | awk '{ n += $1 } END { print n + 0 }'; }
passed=$(sum passed)
failed=$(( $(sum failed) + $(sum errors) + crashed ))
cat "$results"/*.xml 2>/dev/null | grep -o '<test name="[^"]*"[^>]*result="Fail"' | sed 's/<test name="\([^"]*\)".*/failed: \1/'
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$passed" -gt 0 ]
