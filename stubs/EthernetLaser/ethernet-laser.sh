#!/usr/bin/env bash
# Runs the stand-in Ethernet laser (EthernetLaser.exe, 013's simulated laser on UDP port 9003)
# on this machine only: two network namespaces joined by a veth pair, "fvlaser" holding the
# stand-in at 10.200.0.2/24 and "fvhost" for FiberView at 10.200.0.1/24. MINETRO skips loopback
# adapters, and the veth end is an Ethernet adapter; FiberView's search broadcast reaches the
# stand-in and nothing else. Needs root and iproute2 (ip netns), mono and xvfb-run.
#   ethernet-laser.sh start [model]  starts the stand-in (model as in the simulation list, default Cased)
#   ethernet-laser.sh run CMD...     runs CMD on FiberView's side, e.g. run xvfb-run -a mono FiberView.exe
#   ethernet-laser.sh stop           stops the stand-in and removes both namespaces
set -euo pipefail
here="$(cd "$(dirname "$0")" && pwd)"
log=/tmp/fv-ethernet-laser.log
case "${1:-}" in
start)
    [ -f "$here/bin/Debug/EthernetLaser.exe" ] || dotnet build "$here/EthernetLaser.csproj"
    ip netns add fvlaser
    ip netns add fvhost
    ip link add fvhost0 netns fvhost type veth peer name fvlaser0 netns fvlaser
    ip -n fvhost addr add 10.200.0.1/24 dev fvhost0
    ip -n fvlaser addr add 10.200.0.2/24 dev fvlaser0
    for ns in fvhost fvlaser; do ip -n $ns link set lo up; ip -n $ns link set ${ns}0 up; done
    # The simulated laser makes its (hidden) settings window, so it needs an X display.
    ip netns exec fvlaser xvfb-run -a mono "$here/bin/Debug/EthernetLaser.exe" "${2:-Cased}" >"$log" 2>&1 &
    echo "Stand-in laser started (log $log)."
    echo "Start FiberView with: $0 run xvfb-run -a mono <path to FiberView.exe>"
    echo "Ethernet tab address: 10.200.0.2"
    ;;
run)
    shift
    exec ip netns exec fvhost "$@"
    ;;
stop)
    pids=$(ip netns pids fvlaser 2>/dev/null || true)
    [ -z "$pids" ] || kill $pids
    ip netns del fvhost 2>/dev/null || true
    ip netns del fvlaser 2>/dev/null || true
    ;;
*)
    sed -n '2,10p' "$0"
    exit 1
    ;;
esac
