#!/bin/bash
# Starts or stops a private MariaDB for the two programs and, on first use, creates the
# databases Marketdb and mback, their two accounts, and loads
# 003_MiniMarketservidor/db/Marketdb.sql and mback.sql.
#
# Usage: scripts/db.sh start|stop
#
# Meant to run as root inside a network namespace that has only loopback, e.g.
#   unshare -n bash -c 'ip link set lo up; scripts/db.sh start; ...'
# The server listens on 127.0.0.1:$MM_DB_PORT of the namespace it was started in, and on a
# Unix socket in the data directory, which can be reached from any namespace.
#
# Settings (environment, with defaults):
#   MM_DB_DIR      data directory; socket, pid, log and marker files live in it
#                  (<repo>/.run/mariadb)
#   MM_DB_PORT     TCP port on 127.0.0.1 (3306)
#   MM_BACK_USER / MM_BACK_PWD     account for database mback (mback / mback_pwd)
#   MM_XPERT_USER / MM_XPERT_PWD   account for database Marketdb (marketdb / marketdb_pwd)
set -e

REPO=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
SQL_DIR=$REPO/003_MiniMarketservidor/db

DB_DIR=${MM_DB_DIR:-$REPO/.run/mariadb}
DB_PORT=${MM_DB_PORT:-3306}
BACK_USER=${MM_BACK_USER:-mback}
BACK_PWD=${MM_BACK_PWD:-mback_pwd}
XPERT_USER=${MM_XPERT_USER:-marketdb}
XPERT_PWD=${MM_XPERT_PWD:-marketdb_pwd}

SOCK=$DB_DIR/mariadb.sock
PIDFILE=$DB_DIR/mariadb.pid
LOG=$DB_DIR/mariadb.log
MARKER=$DB_DIR/.mm_loaded

die() { echo "db.sh: $*" >&2; exit 1; }

# Root client over the socket (unix_socket authentication as the system root user).
sql() { mariadb --no-defaults --protocol=socket -S "$SOCK" -u root "$@"; }

# Quotes a value as an SQL string literal.
lit() {
    local v=${1//\\/\\\\}
    printf "'%s'" "${v//\'/\'\'}"
}

server_pid() {
    local pid
    [ -f "$PIDFILE" ] || return 1
    pid=$(cat "$PIDFILE")
    [ -n "$pid" ] && kill -0 "$pid" 2>/dev/null || return 1
    echo "$pid"
}

answers() {
    mariadb-admin --no-defaults --protocol=socket -S "$SOCK" -u root --connect-timeout=2 ping >/dev/null 2>&1
}

print_info() {
    echo "MariaDB: socket $SOCK, TCP 127.0.0.1:$DB_PORT"
    echo "  root client:  mariadb --no-defaults -S $SOCK -u root"
    echo "  Marketdb:     mariadb --no-defaults -h 127.0.0.1 -P $DB_PORT -u $XPERT_USER -p Marketdb"
    echo "  mback:        mariadb --no-defaults -h 127.0.0.1 -P $DB_PORT -u $BACK_USER -p mback"
}

accounts_sql() {
    local host
    for host in 127.0.0.1 localhost; do
        cat <<EOF
CREATE USER IF NOT EXISTS $(lit "$XPERT_USER")@'$host' IDENTIFIED BY $(lit "$XPERT_PWD");
ALTER USER $(lit "$XPERT_USER")@'$host' IDENTIFIED BY $(lit "$XPERT_PWD");
GRANT ALL PRIVILEGES ON \`marketdb\`.* TO $(lit "$XPERT_USER")@'$host';
CREATE USER IF NOT EXISTS $(lit "$BACK_USER")@'$host' IDENTIFIED BY $(lit "$BACK_PWD");
ALTER USER $(lit "$BACK_USER")@'$host' IDENTIFIED BY $(lit "$BACK_PWD");
GRANT ALL PRIVILEGES ON \`mback\`.* TO $(lit "$BACK_USER")@'$host';
EOF
    done
    echo "FLUSH PRIVILEGES;"
}

start() {
    local pid i
    if pid=$(server_pid) && answers; then
        echo "MariaDB already running (pid $pid)."
        if [ "$(readlink /proc/"$pid"/ns/net)" != "$(readlink /proc/self/ns/net)" ]; then
            echo "Note: it runs in another network namespace; 127.0.0.1:$DB_PORT here does not reach it." >&2
        fi
        print_info
        return 0
    fi
    mkdir -p "$DB_DIR" "$DB_DIR.tmp"
    if [ ! -d "$DB_DIR/mysql" ]; then
        echo "Initialising $DB_DIR ..."
        mariadb-install-db --no-defaults --datadir="$DB_DIR" --user=root \
            --auth-root-authentication-method=socket --skip-test-db --tmpdir="$DB_DIR.tmp" \
            --lower-case-table-names=1 >"$DB_DIR/install.log" 2>&1 ||
            die "mariadb-install-db failed, see $DB_DIR/install.log"
    fi

    rm -f "$SOCK" "$PIDFILE"
    setsid mariadbd --no-defaults --user=root --datadir="$DB_DIR" --tmpdir="$DB_DIR.tmp" \
        --socket="$SOCK" --pid-file="$PIDFILE" --log-error="$LOG" \
        --bind-address=127.0.0.1 --port="$DB_PORT" \
        --lower-case-table-names=1 --skip-name-resolve \
        --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci \
        </dev/null >>"$LOG" 2>&1 &
    pid=$!

    for i in $(seq 1 60); do
        answers && break
        kill -0 "$pid" 2>/dev/null || { tail -n 20 "$LOG" >&2; die "mariadbd exited, see $LOG"; }
        sleep 0.5
    done
    answers || { tail -n 20 "$LOG" >&2; die "mariadbd does not answer after 30 s, see $LOG"; }
    echo "MariaDB started (pid $pid)."

    if [ ! -f "$MARKER" ]; then
        echo "Loading Marketdb and mback ..."
        sql < "$SQL_DIR/Marketdb.sql"
        sql < "$SQL_DIR/mback.sql"
        accounts_sql | sql
        date '+%F %T' > "$MARKER"
    fi
    print_info
}

stop() {
    local pid i
    if ! pid=$(server_pid); then
        echo "MariaDB is not running."
        rm -f "$PIDFILE"
        return 0
    fi
    mariadb-admin --no-defaults --protocol=socket -S "$SOCK" -u root shutdown 2>/dev/null ||
        kill "$pid" 2>/dev/null || true
    for i in $(seq 1 60); do
        kill -0 "$pid" 2>/dev/null || { echo "MariaDB stopped."; return 0; }
        sleep 0.5
    done
    die "mariadbd (pid $pid) did not stop"
}

case $1 in
    start) start ;;
    stop) stop ;;
    *) echo "Usage: $0 start|stop" >&2; exit 2 ;;
esac
