#!/bin/bash
# Starts the project's private PostgreSQL cluster (Debian's postgresql, in place of the original
# Oracle) on 127.0.0.1:54321, and creates database ${1:-mt1205} from the SQL files of db/ when it is new.
# Does nothing to a cluster that already runs or a database that already exists.
set -e
here=$(cd "$(dirname "$0")" && pwd)
db=${1:-mt1205}
data=/var/tmp/mt1205-pg
bin=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -1)
as_pg() { su postgres -s /bin/bash -c "$*"; }
if [ ! -f "$data/PG_VERSION" ]; then
  mkdir -p "$data" && chown postgres "$data" && chmod 700 "$data"
  as_pg "'$bin/initdb' -D '$data' -U postgres -A trust -E UTF8 --locale=C.UTF-8" >/dev/null
fi
if ! as_pg "'$bin/pg_ctl' -D '$data' status" >/dev/null 2>&1; then
  as_pg "'$bin/pg_ctl' -D '$data' -l '$data/server.log' -w start -o \"-h 127.0.0.1 -p 54321 -k '$data'\"" >/dev/null
fi
psql="psql -h 127.0.0.1 -p 54321 -U postgres -v ON_ERROR_STOP=1 -q"
if [ -z "$($psql -d postgres -tAc "SELECT 1 FROM pg_database WHERE datname = '$db'")" ]; then
  $psql -d postgres -c "CREATE DATABASE $db"
  for f in "$here"/*.sql; do $psql -d "$db" -f "$f"; done
fi
