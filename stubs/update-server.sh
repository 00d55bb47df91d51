#!/usr/bin/env bash
# Stand-in for the update server update.lorveno.example: openssl's s_server serves update/EasyAD.php
# (the latest version of EasyAD) over HTTPS on 127.0.0.1:443, with a self-signed certificate for
# that name made at start and trusted by Mono (cert-sync), and the name pointed at 127.0.0.1 by a
# line in /etc/hosts that stop takes out again. Usage: update-server.sh start | stop.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
host=update.lorveno.example
run=${EASYAD_UPDATE_RUN:-/tmp/easyad-update}
mark="# EasyAD update stand-in"

stop() {
    if [ -f "$run/pid" ]; then
        kill "$(cat "$run/pid")" 2>/dev/null || true
        rm -f "$run/pid"
    fi
    if grep -q "$mark" /etc/hosts; then
        grep -v "$mark" /etc/hosts > "$run.hosts" || true
        cat "$run.hosts" > /etc/hosts
        rm -f "$run.hosts"
    fi
}

start() {
    stop
    mkdir -p "$run"
    # One certificate for this machine: Mono's store keeps one certificate for a subject.
    if [ ! -f "$run/cert.pem" ]; then
        openssl req -x509 -newkey rsa:2048 -nodes -days 30 -subj "/CN=$host" -addext "subjectAltName=DNS:$host" \
            -keyout "$run/key.pem" -out "$run/cert.pem" 2>/dev/null
    fi
    # A pass that meets an older certificate of the same subject only takes that one out.
    cert-sync --quiet --user "$run/cert.pem"
    cert-sync --quiet --user "$run/cert.pem"
    echo "127.0.0.1 $host $mark" >> /etc/hosts
    cd "$here/update"
    openssl s_server -quiet -accept 127.0.0.1:443 -cert "$run/cert.pem" -key "$run/key.pem" -WWW </dev/null >/dev/null 2>&1 &
    echo $! > "$run/pid"
    for _ in $(seq 50); do
        (exec 3<>/dev/tcp/127.0.0.1/443) 2>/dev/null && break
        sleep 0.1
    done
}

case "${1:-}" in
    start) start ;;
    stop) stop ;;
    *) echo "usage: $0 start|stop" >&2; exit 2 ;;
esac
