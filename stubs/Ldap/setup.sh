#!/usr/bin/env bash
# Stand-in for the Active Directory domain controller LDAP://dc01.corp.example that ActiveDirectory.ADBase binds to:
# Debian's slapd on 127.0.0.1:389 with the AD user attributes of ad.schema, the directory corp.example
# (searches with an empty base DN get it as default base, as an AD server would) and the users of users.ldif.
# Idempotent (root): reloads the data and (re)starts its own slapd. The host name is pointed at 127.0.0.1 by /etc/hosts.
set -euo pipefail
here="$(cd "$(dirname "$0")" && pwd)"
dir=/var/lib/obreren-ldap
pidfile=/run/obreren-slapd.pid

if [ -f "$pidfile" ] && kill -0 "$(cat "$pidfile")" 2>/dev/null; then
  kill "$(cat "$pidfile")"
  while kill -0 "$(cat "$pidfile" 2>/dev/null)" 2>/dev/null; do sleep 0.2; done
fi
rm -rf "$dir"
mkdir -p "$dir/db"
cat > "$dir/slapd.conf" <<CONF
include /etc/ldap/schema/core.schema
include /etc/ldap/schema/cosine.schema
include /etc/ldap/schema/inetorgperson.schema
include $here/ad.schema
pidfile $pidfile
modulepath /usr/lib/ldap
moduleload back_mdb
defaultsearchbase "dc=corp,dc=example"
access to * by * read
database mdb
suffix "dc=corp,dc=example"
rootdn "cn=admin,dc=corp,dc=example"
directory $dir/db
CONF
slapadd -q -f "$dir/slapd.conf" -l "$here/users.ldif"
slapd -f "$dir/slapd.conf" -h "ldap://127.0.0.1:389/"
