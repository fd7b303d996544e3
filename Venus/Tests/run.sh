#!/usr/bin/env bash
# Builds everything and runs the tests under Xvfb with the stand-in wall running.
set -e
top=$(cd "$(dirname "$0")/../.." && pwd)
dotnet build -nologo -v q "$top/std/src/std.csproj"
dotnet build -nologo -v q "$top/stubs/PanelSim/PanelSim.vbproj"
dotnet build -nologo -v q "$top/Venus/Tests/Tests.vbproj"
source "$top/stubs/wall.sh"
out="$top/Venus/Tests/bin/Debug/net48"
cd "$out"
set +e
MONO_IOMAP=all xvfb-run -a -s "-screen 0 1600x1000x24" env LD_PRELOAD="$out/libptyshim.so" \
  mono xunit.console.exe Tests.dll -noshadow -noappdomain -parallel none "$@" | tee xunit.log
rc=${PIPESTATUS[0]}
sum=$(grep -E "Total: [0-9]+" xunit.log | tail -1)
t=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$sum"); f=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$sum"); e=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$sum")
[ -n "$sum" ] && echo "$((t - f - e)) passed, $((f + e)) failed"
exit $rc
