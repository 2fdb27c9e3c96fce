#!/usr/bin/env bash
# Stand-in for a LAN: the project's own network namespaces, so that PCFinder and its tests never
# reach this machine's network (see ../shared/NETWORK.md). Run as root.
#   bash stubs/testlan.sh up    makes them (idempotent), bash stubs/testlan.sh down ends them.
# Namespace "pcfinder" is where PCFinder runs: loopback, and 10.77.0.1/24 with a veth to each test
# host's namespace: "pcflan" is 10.77.0.2 and answers NetBIOS through Debian's nmbd as LANHOST2;
# "pcflan3" is 10.77.0.3, without NetBIOS, named lanhost3 only in the pcfinder namespace's hosts
# file. 10.77.0.4 and up are absent. In the pcfinder namespace, localhost and update.example are
# 127.0.0.1 and this machine's host name is 10.77.0.1, PCFinder's own address there.
set -eu
NS=pcfinder LAN=pcflan LAN3=pcflan3
RUN=${TMPDIR:-/tmp}/pcfinder-testlan

up() {
  mkdir -p "/etc/netns/$NS" "$RUN"
  printf '127.0.0.1 localhost\n127.0.0.1 update.example\n10.77.0.1 %s\n10.77.0.3 lanhost3\n' "$(hostname)" > "/etc/netns/$NS/hosts"
  if ! ip netns list | grep -qw "$NS"; then
    for n in "$NS" "$LAN" "$LAN3"; do ip netns add "$n"; ip -n "$n" link set lo up; done
    ip link add pcf0 netns "$NS" type veth peer name lan0 netns "$LAN"
    ip link add pcf1 netns "$NS" type veth peer name lan0 netns "$LAN3"
    ip -n "$NS" addr add 10.77.0.1/24 dev pcf0
    ip -n "$LAN" addr add 10.77.0.2/24 dev lan0
    ip -n "$LAN3" addr add 10.77.0.3/24 dev lan0
    for l in "$NS pcf0" "$NS pcf1" "$LAN lan0" "$LAN3 lan0"; do ip -n ${l% *} link set ${l#* } up; done
    ip -n "$NS" route add 10.77.0.3/32 dev pcf1 src 10.77.0.1
  fi
  if ! { [ -f "$RUN/nmbd.pid" ] && kill -0 "$(cat "$RUN/nmbd.pid")" 2>/dev/null; }; then
    cat > "$RUN/smb.conf" <<CONF
[global]
netbios name = LANHOST2
workgroup = TESTLAN
interfaces = 10.77.0.2/24
bind interfaces only = yes
lock directory = $RUN
state directory = $RUN
cache directory = $RUN
pid directory = $RUN
private dir = $RUN
log file = $RUN/log.nmbd
CONF
    ip netns exec "$LAN" nmbd -D -s "$RUN/smb.conf"
    for _ in $(seq 50); do [ -f "$RUN/nmbd.pid" ] && break; sleep 0.1; done
  fi
}

down() {
  if [ -f "$RUN/nmbd.pid" ]; then kill "$(cat "$RUN/nmbd.pid")" 2>/dev/null || true; rm -f "$RUN/nmbd.pid"; fi
  for n in "$NS" "$LAN" "$LAN3"; do ip netns del "$n" 2>/dev/null || true; done
  rm -rf "/etc/netns/$NS"
}

"${1:-up}"
