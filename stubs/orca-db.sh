#!/usr/bin/env bash
# Stand-in for ORCA's database server: a local PostgreSQL, run as the user postgres, on
# 127.0.0.1:${ORCA_PGPORT:-5439}, with database, user and password "orca", loaded from
# orca.sql beside this script when it is new.  "orca-db.sh --fresh" loads it afresh,
# "orca-db.sh stop" stops the server.
set -e
here=$(cd "$(dirname "$0")" && pwd)
port=${ORCA_PGPORT:-5439}
data=${ORCA_PGDATA:-/tmp/orca-pgdata}
bin=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -n 1)
as_pg() { if [ "$(id -un)" = postgres ]; then "$@"; else su postgres -s /bin/bash -c "$(printf '%q ' "$@")"; fi; }

if [ "${1:-}" = stop ]; then as_pg "$bin/pg_ctl" -D "$data" -m fast stop; exit 0; fi
if [ ! -s "$data/PG_VERSION" ]; then
    mkdir -p "$data" && chown postgres "$data"
    as_pg "$bin/initdb" -D "$data" -U postgres -E UTF8 --locale=C.UTF-8 -A trust >/dev/null
fi
if ! as_pg "$bin/pg_ctl" -D "$data" status >/dev/null 2>&1; then
    as_pg "$bin/pg_ctl" -D "$data" -w -l "$data/server.log" \
        -o "-h 127.0.0.1 -p $port -k /tmp" start >/dev/null
fi
psql=("$bin/psql" -h 127.0.0.1 -p "$port" -U postgres -q -v ON_ERROR_STOP=1)
if [ "${1:-}" = --fresh ] || [ -z "$("${psql[@]}" -d postgres -tAc "SELECT 1 FROM pg_database WHERE datname = 'orca'")" ]; then
    "${psql[@]}" -d postgres -c "DROP DATABASE IF EXISTS orca" \
        -c "DROP ROLE IF EXISTS orca" -c "CREATE ROLE orca LOGIN PASSWORD 'orca'" \
        -c "CREATE DATABASE orca OWNER orca" 2>/dev/null
    PGPASSWORD=orca "$bin/psql" -h 127.0.0.1 -p "$port" -U orca -d orca -q -v ON_ERROR_STOP=1 -f "$here/orca.sql"
fi
echo "ORCA stand-in database: 127.0.0.1 port $port, database orca, user orca, password orca"
