#!/bin/bash
# Part of the stand-in for the Active Directory domain controller (OpenLDAP slapd playing the DC; not the real thing).
# Starts slapd on ldap://127.0.0.1:389/ with a freshly built directory for example.local.
# Run as root. Idempotent: stops any running slapd first. Runtime files go to $AD_STUB_RUN_DIR (default below).
set -u

STUB_DIR="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
RUN_DIR="${AD_STUB_RUN_DIR:-/tmp/finintegrate-ad-stub}"
URI="ldap://127.0.0.1:389/"
BASE="dc=example,dc=local"

# 1. Stop any slapd already running (Debian's own service, or ours from an earlier run).
service slapd stop >/dev/null 2>&1 || true
if [ -f "$RUN_DIR/slapd.pid" ]; then
    kill "$(cat "$RUN_DIR/slapd.pid")" >/dev/null 2>&1 || true
fi
pkill -x slapd >/dev/null 2>&1 || true
for _ in $(seq 1 50); do
    pgrep -x slapd >/dev/null 2>&1 || break
    sleep 0.2
done
pkill -9 -x slapd >/dev/null 2>&1 || true

# 2. Build a fresh config and database in the runtime directory.
rm -rf "$RUN_DIR"
mkdir -p "$RUN_DIR/db" || exit 1
sed -e "s|@STUB_DIR@|$STUB_DIR|g" -e "s|@RUN_DIR@|$RUN_DIR|g" \
    "$STUB_DIR/slapd.conf.in" > "$RUN_DIR/slapd.conf" || exit 1
if ! slapadd -q -f "$RUN_DIR/slapd.conf" -l "$STUB_DIR/example.local.ldif" >"$RUN_DIR/slapadd.log" 2>&1; then
    echo "start.sh: slapadd failed:" >&2
    cat "$RUN_DIR/slapadd.log" >&2
    exit 1
fi

# 3. Start slapd (it daemonizes itself), listening only on 127.0.0.1:389.
if ! slapd -f "$RUN_DIR/slapd.conf" -h "$URI" >"$RUN_DIR/slapd.log" 2>&1; then
    echo "start.sh: slapd failed to start:" >&2
    cat "$RUN_DIR/slapd.log" >&2
    exit 1
fi

# 4. Wait (at most 20 s) until the directory answers a lookup of a known account.
for _ in $(seq 1 40); do
    if ldapsearch -x -LLL -H "$URI" -b "$BASE" '(sAMAccountName=jsmith)' dn 2>/dev/null | grep -q '^dn: '; then
        echo "Active Directory stand-in (slapd) is up on $URI, base $BASE"
        exit 0
    fi
    sleep 0.5
done
echo "start.sh: slapd did not answer on $URI within 20 s" >&2
cat "$RUN_DIR/slapd.log" >&2
exit 1
