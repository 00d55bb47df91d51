#!/usr/bin/env bash
# Stand-in for the Active Directory domain controllers: Debian's slapd on 127.0.0.1, serving the
# forest in directory.ldif (schema ad.schema) with one database for each naming context.
# Usage: directory.sh start | stop. The program and the tests find it through
# EASYAD_LDAP_SERVER=127.0.0.1:PORT (port: EASYAD_LDAP_PORT, default 38901).
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
port=${EASYAD_LDAP_PORT:-38901}
run=${EASYAD_LDAP_RUN:-/tmp/easyad-ldap}
suffixes=("DC=lab,DC=child,DC=easyad,DC=test" "DC=child,DC=easyad,DC=test" "CN=Configuration,DC=easyad,DC=test" "DC=easyad,DC=test" "DC=easyad,DC=example")

stop() {
    if [ -f "$run/slapd.pid" ]; then
        kill "$(cat "$run/slapd.pid")" 2>/dev/null || true
        for _ in $(seq 50); do [ -f "$run/slapd.pid" ] || break; sleep 0.1; done
    fi
}

start() {
    stop
    rm -rf "$run"
    mkdir -p "$run"
    {
        echo "include /etc/ldap/schema/core.schema"
        echo "include /etc/ldap/schema/cosine.schema"
        echo "include $here/ad.schema"
        echo "pidfile $run/slapd.pid"
        echo "modulepath /usr/lib/ldap"
        echo "moduleload back_mdb"
        echo "rootDSE $here/rootdse.ldif"
        echo "access to attrs=userPassword by anonymous auth by * none"
        echo "access to * by * read"
        i=0
        for s in "${suffixes[@]}"; do
            i=$((i + 1))
            mkdir -p "$run/db$i"
            printf 'database mdb\nsuffix "%s"\ndirectory %s\nmaxsize 10485760\n' "$s" "$run/db$i"
        done
    } > "$run/slapd.conf"
    # Each entry goes to the first database (most specific suffix) whose suffix ends its DN.
    i=0
    for s in "${suffixes[@]}"; do
        i=$((i + 1))
        awk -v RS= -v ORS='\n\n' -v want="$i" -v list="$(IFS='|'; echo "${suffixes[*]}")" '
            /^dn: / { split(list, sfx, "|"); dn = $0; sub(/^dn: /, "", dn); sub(/\n.*/, "", dn)
                      for (k = 1; k in sfx; k++) { n = length(sfx[k])
                          if (substr(dn, length(dn) - n + 1) == sfx[k]) { if (k == want) print; break } } }
        ' "$here/directory.ldif" > "$run/db$i.ldif"
        slapadd -q -f "$run/slapd.conf" -b "$s" -l "$run/db$i.ldif"
    done
    slapd -f "$run/slapd.conf" -h "ldap://127.0.0.1:$port/"
    for _ in $(seq 100); do
        ldapsearch -x -H "ldap://127.0.0.1:$port/" -b "" -s base >/dev/null 2>&1 && break
        sleep 0.1
    done
    echo "EASYAD_LDAP_SERVER=127.0.0.1:$port"
}

case "${1:-}" in
    start) start ;;
    stop) stop ;;
    *) echo "usage: $0 start|stop" >&2; exit 2 ;;
esac
