#!/bin/sh
# Starts the CFLink hardware stand-in (stubs/device_standin.py) in a network namespace of its own, so that it and
# System Commander can both use UDP port 10207. A veth pair joins the namespace to this host:
#   host side  cflink0  10.207.0.1/24   (the program's adapter: Connection Settings, Ethernet UDP, "cflink0")
#   namespace  cflink1  10.207.0.2 (LAN Bridge) and 10.207.0.3 (CF Solo), UDP and TCP port 10207
# The bus's serial link is made in the current directory (./COM1, see --serial-link). Needs root.
# Options are handed to the script (e.g. --share-id). Ctrl-C stops it and removes the namespace.
set -e
NS=cflink
ip netns del $NS 2>/dev/null || true
ip link del cflink0 2>/dev/null || true
ip netns add $NS
trap 'ip link del cflink0 2>/dev/null; ip netns del '$NS' 2>/dev/null' EXIT INT TERM
ip link add cflink0 type veth peer name cflink1 netns $NS
ip addr add 10.207.0.1/24 dev cflink0
ip link set cflink0 up
ip -n $NS addr add 10.207.0.2/24 dev cflink1
ip -n $NS addr add 10.207.0.3/24 dev cflink1
ip -n $NS link set cflink1 up
ip -n $NS link set lo up
ip netns exec $NS python3 "$(dirname "$0")/device_standin.py" --bridge 10.207.0.2 --solo 10.207.0.3 "$@"
