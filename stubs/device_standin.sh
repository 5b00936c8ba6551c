#!/bin/sh
# Starts the CFLink hardware stand-in (stubs/device_standin.py) in a network namespace of its own, so that it and
# System Commander can both use UDP port 10207. A veth pair joins the namespace to this host:
#   host side  cflink0  10.207.0.1/24   (the program's adapter: Connection Settings, Ethernet UDP, "cflink0")
#   namespace  cflink1  10.207.0.2 (LAN Bridge) and 10.207.0.3 (CF Solo), UDP and TCP port 10207
# The bus's serial link is made in the current directory (./COM1, see --serial-link). Needs root.
# Options are handed to the script (e.g. --share-id). Ctrl-C stops it and removes the namespace.
# CFLINK_NS, CFLINK_IF and CFLINK_NET (default cflink, cflink0, 10.207.0) name another namespace, host-side link and
# /24 network; CFLINK_HOST_NS puts the host side into that (existing) namespace instead of this host's.
set -e
NS=${CFLINK_NS:-cflink}; IF=${CFLINK_IF:-cflink0}; NET=${CFLINK_NET:-10.207.0}
H=${CFLINK_HOST_NS:+ip netns exec $CFLINK_HOST_NS}
ip netns del $NS 2>/dev/null || true
$H ip link del $IF 2>/dev/null || true
ip netns add $NS
trap "$H ip link del $IF 2>/dev/null; ip netns del $NS 2>/dev/null" EXIT INT TERM
ip link add $IF type veth peer name cflink1 netns $NS
[ -z "$H" ] || ip link set $IF netns $CFLINK_HOST_NS
$H ip addr add $NET.1/24 dev $IF
$H ip link set $IF up
ip -n $NS addr add $NET.2/24 dev cflink1
ip -n $NS addr add $NET.3/24 dev cflink1
ip -n $NS link set cflink1 up
ip -n $NS link set lo up
ip netns exec $NS python3 "$(dirname "$0")/device_standin.py" --bridge $NET.2 --solo $NET.3 "$@"
