#!/usr/bin/env bash
# Starts or stops what BelteFen needs on this machine: a throwaway PostgreSQL 15 cluster holding
# database "beltefen" (loaded from database/schema.sql) and the SQL Server stand-in
# (stubs/SqlServer) on 127.0.0.1:14330.
#   ./services.sh start   start both (does nothing to what already runs)
#   ./services.sh stop    stop both
#   ./services.sh reset   drop database beltefen and load the schema again (services running)
set -euo pipefail
cd "$(dirname "$0")"
ROOT=$(pwd)

PGBIN=/usr/lib/postgresql/15/bin
PGDATA=${BELTEFEN_PGDATA:-/tmp/beltefen-pg}
PGPORT=${BELTEFEN_PGPORT:-55432}
SQLPORT=${BELTEFEN_SQL_PORT:-14330}
SCHEMA=${BELTEFEN_SCHEMA:-$ROOT/database/schema.sql}
STANDIN=$ROOT/stubs/SqlServer
DLL=$STANDIN/bin/Release/net10.0/SqlServer.dll
PIDFILE=/tmp/beltefen-sqlserver.pid
LOG=/tmp/beltefen-sqlserver.log

as_pg() { if [ "$(id -u)" = 0 ]; then (cd /tmp && runuser -u postgres -- "$@"); else "$@"; fi; }
psql_pg() { "$PGBIN/psql" -X -q -h 127.0.0.1 -p "$PGPORT" -U postgres -v ON_ERROR_STOP=1 "$@"; }

load_db() {
    psql_pg -d postgres -c "CREATE DATABASE beltefen ENCODING 'UTF8' TEMPLATE template0"
    if [ -f "$SCHEMA" ]; then
        psql_pg -d beltefen -f "$SCHEMA" >/dev/null
    else
        echo "services.sh: $SCHEMA not found, database beltefen is empty" >&2
    fi
}

start_pg() {
    if [ ! -s "$PGDATA/PG_VERSION" ]; then
        mkdir -p "$PGDATA"
        [ "$(id -u)" = 0 ] && chown postgres:postgres "$PGDATA"
        as_pg "$PGBIN/initdb" -D "$PGDATA" -U postgres -A trust -E UTF8 --no-locale >/dev/null
    fi
    if ! as_pg "$PGBIN/pg_ctl" -D "$PGDATA" status >/dev/null 2>&1; then
        as_pg "$PGBIN/pg_ctl" -D "$PGDATA" -l "$PGDATA/server.log" -w start \
            -o "-p $PGPORT -c listen_addresses=127.0.0.1 -k $PGDATA" >/dev/null
    fi
    if [ -z "$(psql_pg -d postgres -tAc "SELECT 1 FROM pg_database WHERE datname='beltefen'")" ]; then
        load_db
    fi
}

# The stand-in's pid, when the pid file names a running stand-in.
standin_pid() {
    local pid
    pid=$(cat "$PIDFILE" 2>/dev/null) || return 1
    grep -qs SqlServer.dll "/proc/$pid/cmdline" && echo "$pid"
}

start_standin() {
    if standin_pid >/dev/null; then return; fi
    if [ ! -f "$DLL" ] || [ -n "$(find "$STANDIN" -maxdepth 1 \( -name '*.vb' -o -name '*.vbproj' \) -newer "$DLL")" ]; then
        dotnet build "$STANDIN/SqlServer.vbproj" -c Release -nologo -v q >/tmp/beltefen-sqlserver-build.log 2>&1 ||
            { cat /tmp/beltefen-sqlserver-build.log >&2; exit 1; }
    fi
    BELTEFEN_SQL_PORT=$SQLPORT BELTEFEN_SCHEMA=$SCHEMA \
    BELTEFEN_PG="Host=127.0.0.1;Port=$PGPORT;Username=postgres;Database=beltefen" \
        nohup dotnet "$DLL" >"$LOG" 2>&1 &
    echo $! >"$PIDFILE"
    for _ in $(seq 1 100); do
        if (exec 3<>"/dev/tcp/127.0.0.1/$SQLPORT") 2>/dev/null; then return; fi
        standin_pid >/dev/null || break
        sleep 0.2
    done
    echo "services.sh: the SQL Server stand-in did not start, see $LOG" >&2
    cat "$LOG" >&2
    exit 1
}

stop_all() {
    local pid
    if pid=$(standin_pid); then kill "$pid"; fi
    rm -f "$PIDFILE"
    if [ -s "$PGDATA/PG_VERSION" ]; then
        as_pg "$PGBIN/pg_ctl" -D "$PGDATA" -m fast -w stop >/dev/null 2>&1 || true
    fi
}

case "${1:-}" in
    start) start_pg; start_standin; echo "PostgreSQL on 127.0.0.1:$PGPORT, SQL Server stand-in on 127.0.0.1:$SQLPORT" ;;
    stop) stop_all ;;
    reset) psql_pg -d postgres -c "DROP DATABASE IF EXISTS beltefen WITH (FORCE)"; load_db ;;
    *) echo "usage: $0 start|stop|reset" >&2; exit 2 ;;
esac
