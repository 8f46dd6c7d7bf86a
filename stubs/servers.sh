#!/bin/bash
# Starts and stops the local servers that stand in for the web entry site's hosts:
#   - the SOAP stand-in for WSEntrant.asmx / WSMember.asmx (stubs/WebEntryServer, under Mono),
#   - an FTP server (Debian's python3-pyftpdlib) serving the stand-in's data folder: one user,
#     the organisation's FTP user ID, whose home is DATA/<user>,
#   - an SMTP sink (Debian's python3-aiosmtpd) that writes every mail it receives to a maildir.
# All listen on 127.0.0.1 only.
#
# Usage: stubs/servers.sh start [DATA_FOLDER]   (default /tmp/pcs-servers/data)
#        stubs/servers.sh stop
# Environment: HOST (127.0.0.1: the loopback address FTP and SMTP listen on), FTP_USER (club),
#              FTP_PASSWORD (secret), WEB_PORT (8099), FTP_PORT (21),
#              SMTP_PORT (2525), RUN_DIR (/tmp/pcs-servers: pid files, logs, mail/new/ holds the mails)
set -e
HERE="$(cd "$(dirname "$0")" && pwd)"
RUN_DIR="${RUN_DIR:-/tmp/pcs-servers}"
DATA="$(realpath -m "${2:-$RUN_DIR/data}")"
FTP_USER="${FTP_USER:-club}"
FTP_PASSWORD="${FTP_PASSWORD:-secret}"
HOST="${HOST:-127.0.0.1}"
WEB_PORT="${WEB_PORT:-8099}"
FTP_PORT="${FTP_PORT:-21}"
SMTP_PORT="${SMTP_PORT:-2525}"
PY=/usr/bin/python3    # Debian's python, which has the two packages
EXE="$HERE/WebEntryServer/bin/Debug/net48/WebEntryServer.exe"

wait_port() {
    for _ in $(seq 1 100); do
        (exec 3<>"/dev/tcp/${2:-$HOST}/$1") 2>/dev/null && return 0
        sleep 0.1
    done
    echo "nothing listens on port $1 (see $RUN_DIR/*.log)" >&2
    return 1
}

start_one() {   # name port command...
    local name=$1 port=$2; shift 2
    "$@" >"$RUN_DIR/$name.log" 2>&1 &
    echo $! >"$RUN_DIR/$name.pid"
    wait_port "$port" "$WAIT_HOST"
}

stop_all() {
    for name in web ftp smtp; do
        if [ -f "$RUN_DIR/$name.pid" ]; then
            kill "$(cat "$RUN_DIR/$name.pid")" 2>/dev/null || true
            rm -f "$RUN_DIR/$name.pid"
        fi
    done
}

case "$1" in
start)
    stop_all
    mkdir -p "$RUN_DIR/mail/tmp" "$RUN_DIR/mail/new" "$RUN_DIR/mail/cur" "$DATA/$FTP_USER"
    [ -f "$EXE" ] || dotnet build "$HERE/WebEntryServer/WebEntryServer.vbproj" >"$RUN_DIR/build.log"
    WAIT_HOST=127.0.0.1 start_one web "$WEB_PORT" mono "$EXE" "$DATA" "$WEB_PORT"
    start_one ftp "$FTP_PORT" "$PY" -m pyftpdlib -i "$HOST" -p "$FTP_PORT" -w \
        -d "$DATA/$FTP_USER" -u "$FTP_USER" -P "$FTP_PASSWORD"
    start_one smtp "$SMTP_PORT" "$PY" -m aiosmtpd -n -l "$HOST:$SMTP_PORT" \
        -c aiosmtpd.handlers.Mailbox "$RUN_DIR/mail"
    echo "web entry stand-in http://localhost:$WEB_PORT, FTP $HOST:$FTP_PORT ($FTP_USER), SMTP $HOST:$SMTP_PORT; data $DATA, mails $RUN_DIR/mail/new"
    ;;
stop)
    stop_all
    ;;
*)
    echo "usage: $0 start [DATA_FOLDER] | stop" >&2
    exit 2
    ;;
esac
