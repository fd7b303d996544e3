# Stand-in wall for Venus (sourced by stubs/start.sh and Venus/Tests/run.sh): a pty pair in place of
# the RS-232 line (Venus on /tmp/ttyVenusA) and stubs/PanelSim answering on /tmp/ttyVenusB for the
# monitors given in PANELSIM_MONITORS. Stops both when the sourcing shell exits.
top=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
export PANELSIM_XYZ=${PANELSIM_XYZ:-/tmp/PanelSim.xyz}
rm -f /tmp/ttyVenusA /tmp/ttyVenusB
socat pty,raw,echo=0,link=/tmp/ttyVenusA pty,raw,echo=0,link=/tmp/ttyVenusB & wall_pids=$!
for i in $(seq 50); do [ -e /tmp/ttyVenusB ] && break; sleep 0.1; done
mono "$top/stubs/PanelSim/bin/Debug/net48/PanelSim.exe" /tmp/ttyVenusB ${PANELSIM_MONITORS:-1-3} > /tmp/PanelSim.log 2>&1 & wall_pids="$wall_pids $!"
for i in $(seq 100); do [ -e "$PANELSIM_XYZ" ] && break; sleep 0.1; done
trap 'kill $wall_pids 2>/dev/null' EXIT
