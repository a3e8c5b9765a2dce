#!/usr/bin/env bash
# Starts a local PostgreSQL on 127.0.0.1:${PGPORT:-55432} (as the postgres user: initdb refuses root) and,
# when the database is new, creates "labelprint" with db/schema.sql and db/seed.sql.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
port=${PGPORT:-55432}
data=${PGDATA_DIR:-/var/tmp/labelprint-pgdata}
bin=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -n 1)
as_pg() { if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi; }
if [ ! -s "$data/PG_VERSION" ]; then
    mkdir -p "$data"; [ "$(id -u)" = 0 ] && chown postgres "$data"
    as_pg "$bin/initdb" -D "$data" -U postgres -A trust -E UTF8 --locale=C.UTF-8 >/dev/null
fi
if ! as_pg "$bin/pg_ctl" -D "$data" status >/dev/null 2>&1; then
    as_pg "$bin/pg_ctl" -D "$data" -w -l "$data/server.log" -o "-h 127.0.0.1 -p $port -k /tmp" start >/dev/null
fi
psql_() { psql -h 127.0.0.1 -p "$port" -U postgres -v ON_ERROR_STOP=1 -q "$@"; }
if [ -z "$(psql_ -d postgres -tAc "SELECT 1 FROM pg_database WHERE datname = 'labelprint'")" ]; then
    psql_ -d postgres -c "CREATE DATABASE labelprint"
    psql_ -d labelprint -f "$here/schema.sql" -f "$here/seed.sql"
fi
echo "PostgreSQL on 127.0.0.1:$port, database labelprint"
