#!/usr/bin/env bash
# Builds Venus and starts it with its stand-ins: the pty pair and PanelSim (stubs/wall.sh), the kernel32
# replacement and the pty ioctl shim (stubs/native), the meter and gamma-generator stand-ins.
set -e
top=$(cd "$(dirname "$0")/.." && pwd)
dotnet build -nologo -v q "$top/stubs/PanelSim/PanelSim.vbproj" >/dev/null
dotnet build -nologo -v q "$top/Venus/src/Venus.vbproj" >/dev/null
source "$top/stubs/wall.sh"
out="$top/Venus/src/bin/Debug/net48"
cd "$out"

export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then LD_PRELOAD="$out/libptyshim.so" mono Venus.exe; else xvfb-run -a -s "-screen 0 1600x1000x24" env LD_PRELOAD="$out/libptyshim.so" mono Venus.exe; fi
