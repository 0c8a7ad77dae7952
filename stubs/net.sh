#!/bin/bash
# Test network for the controller stand-in: two network namespaces joined by a veth pair.
# fnprog (the program): 198.18.0.1/24, default route on the veth.
# fnctl (the controller stand-in): 198.18.0.2/24.
# Safe to run twice. With an argument, starts the stand-in in fnctl, its TFTP folder that argument.
set -e
if ! ip netns list | grep -qw fnprog; then
    ip netns add fnprog
    ip netns add fnctl
    ip link add fnp type veth peer name fnc
    ip link set fnp netns fnprog
    ip link set fnc netns fnctl
    ip -n fnprog addr add 198.18.0.1/24 dev fnp
    ip -n fnctl addr add 198.18.0.2/24 dev fnc
    for ns in fnprog fnctl; do ip -n $ns link set lo up; done
    ip -n fnprog link set fnp up
    ip -n fnctl link set fnc up
    ip -n fnprog route add default dev fnp
fi
mkdir -p /etc/netns/fnprog
{ cat /etc/hosts; grep -qw "$(hostname)" /etc/hosts || echo "198.18.0.1 $(hostname)"; echo "198.18.0.2 controller"; } > /etc/netns/fnprog/hosts
if [ -n "$1" ]; then
    pkill -f "Controller.exe" && sleep 1 || true
    mkdir -p "$1"
    ip netns exec fnctl mono "$(dirname "$0")/bin/Debug/net48/Controller.exe" "$1" > "$1/../controller.log" 2>&1 &
    sleep 2
fi
