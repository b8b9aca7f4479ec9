#!/bin/sh
# Starts a private MariaDB for tests and for the start command (Debian's mariadb-server package,
# no system service needed).
#   scripts/db.sh start   initialise the data directory if new, start the server on 127.0.0.1,
#                         create the user tellatra/tellatra and load 001_Tellatra/db/tellatra.sql
#   scripts/db.sh stop    stop the server
#   scripts/db.sh reset   drop the program's databases and load the schema again
#   scripts/db.sh status  tell whether the server answers
# Settings: DB_DIR (default /tmp/tellatra-db) holds data/, the socket, the pid file and the log;
# DB_PORT (default 3306).
set -eu

DB_DIR=${DB_DIR:-/tmp/tellatra-db}
DB_PORT=${DB_PORT:-3306}
ROOT=$(cd "$(dirname "$0")/.." && pwd)
SCHEMA="$ROOT/001_Tellatra/db/tellatra.sql"
DATA="$DB_DIR/data"
SOCK="$DB_DIR/mysqld.sock"
PID="$DB_DIR/mysqld.pid"
LOG="$DB_DIR/mysqld.log"
OS_USER=$(id -un)

# Databases of the schema file plus the ones the program creates itself.
DATABASES="tellatra db_img images_log errors_log reg_equipos vigilancia hst_tellatra aud_tellatra bit_tellatra mantenimiento"

find_bin() {
    for b in "$@"; do
        if command -v "$b" >/dev/null 2>&1; then command -v "$b"; return 0; fi
        if [ -x "/usr/sbin/$b" ]; then echo "/usr/sbin/$b"; return 0; fi
    done
    echo "db.sh: none of $* found (apt-get install mariadb-server)" >&2
    exit 1
}

SERVER=$(find_bin mariadbd mysqld)
INSTALL_DB=$(find_bin mariadb-install-db mysql_install_db)
CLIENT=$(find_bin mariadb mysql)

# Admin connection: the OS user through the socket (unix_socket authentication).
admin() {
    "$CLIENT" --no-defaults --socket="$SOCK" -u"$OS_USER" "$@"
}

answers() {
    admin -e "SELECT 1" >/dev/null 2>&1
}

running() {
    [ -f "$PID" ] && kill -0 "$(cat "$PID")" 2>/dev/null
}

user_opt() {
    # Only root may (and must) name the account the server runs as.
    if [ "$(id -u)" = 0 ]; then echo "--user=root"; fi
}

init_datadir() {
    mkdir -p "$DB_DIR"
    if [ ! -d "$DATA/mysql" ]; then
        echo "db.sh: initialising $DATA"
        rm -rf "$DATA"
        "$INSTALL_DB" --no-defaults --datadir="$DATA" --user="$OS_USER" \
            --auth-root-authentication-method=socket --auth-root-socket-user="$OS_USER" \
            --skip-test-db --lower-case-table-names=1 >"$DB_DIR/install.log" 2>&1 || {
            cat "$DB_DIR/install.log" >&2
            exit 1
        }
    fi
}

start_server() {
    if running && answers; then
        return 0
    fi
    rm -f "$SOCK" "$PID"
    # shellcheck disable=SC2046
    # setsid keeps the server out of the caller's process group, so it outlives the caller.
    setsid "$SERVER" --no-defaults $(user_opt) --datadir="$DATA" --socket="$SOCK" --pid-file="$PID" \
        --port="$DB_PORT" --bind-address=127.0.0.1 --skip-name-resolve \
        --lower-case-table-names=1 --character-set-server=utf8mb4 \
        --collation-server=utf8mb4_general_ci --log-error="$LOG" </dev/null >/dev/null 2>&1 &
    i=0
    until answers; do
        i=$((i + 1))
        if [ $i -gt 60 ]; then
            echo "db.sh: the server did not answer; see $LOG" >&2
            tail -n 20 "$LOG" >&2 || true
            exit 1
        fi
        sleep 1
    done
}

create_user() {
    admin <<'EOF'
CREATE USER IF NOT EXISTS 'tellatra'@'127.0.0.1' IDENTIFIED BY 'tellatra';
CREATE USER IF NOT EXISTS 'tellatra'@'localhost' IDENTIFIED BY 'tellatra';
GRANT ALL PRIVILEGES ON *.* TO 'tellatra'@'127.0.0.1';
GRANT ALL PRIVILEGES ON *.* TO 'tellatra'@'localhost';
FLUSH PRIVILEGES;
EOF
}

load_schema() {
    admin <"$SCHEMA"
}

drop_databases() {
    for d in $DATABASES; do
        admin -e "DROP DATABASE IF EXISTS \`$d\`"
    done
}

stop_server() {
    if running; then
        p=$(cat "$PID")
        kill "$p"
        i=0
        while kill -0 "$p" 2>/dev/null; do
            i=$((i + 1))
            if [ $i -gt 60 ]; then
                echo "db.sh: server $p did not stop" >&2
                exit 1
            fi
            sleep 1
        done
    fi
    rm -f "$PID"
}

case "${1:-}" in
    start)
        init_datadir
        start_server
        create_user
        # Every statement in the schema is IF NOT EXISTS, so loading it again changes nothing.
        load_schema
        echo "db.sh: MariaDB on 127.0.0.1:$DB_PORT (data in $DATA)"
        ;;
    stop)
        stop_server
        echo "db.sh: stopped"
        ;;
    reset)
        init_datadir
        start_server
        create_user
        drop_databases
        load_schema
        echo "db.sh: databases reset"
        ;;
    status)
        if running && answers; then
            echo "db.sh: running on 127.0.0.1:$DB_PORT"
        else
            echo "db.sh: not running"
            exit 1
        fi
        ;;
    *)
        echo "usage: $0 start|stop|reset|status" >&2
        exit 2
        ;;
esac
