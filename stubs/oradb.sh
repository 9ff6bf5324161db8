#!/usr/bin/env bash
# Stand-in for the Oracle server with the SCOTT demo schema: a private PostgreSQL 15 cluster on this
# machine (127.0.0.1, port OO4O_PGPORT, 15432 unless set), made and loaded from scott.sql on first start.
# Usage: bash stubs/oradb.sh start|stop
set -eu
here=$(cd "$(dirname "$0")" && pwd)
bin=/usr/lib/postgresql/15/bin
data=${OO4O_PGDATA:-/tmp/oo4o-pgdata}
port=${OO4O_PGPORT:-15432}
# initdb and postgres refuse root: run them as the postgres user when started as root. psql runs as the
# caller, so it reads the .sql files wherever the checkout is, and logs on through the socket as postgres.
as_owner() { if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi; }
case "${1:-}" in
start)
  fresh=
  if [ ! -f "$data/PG_VERSION" ]; then
    mkdir -p "$data"
    [ "$(id -u)" = 0 ] && chown postgres "$data"
    as_owner "$bin/initdb" -D "$data" -U postgres -E UTF8 --locale=C --auth-local=trust --auth-host=scram-sha-256 >/dev/null
    fresh=1
  fi
  as_owner "$bin/pg_ctl" -D "$data" status >/dev/null ||
  as_owner "$bin/pg_ctl" -D "$data" -l "$data/server.log" -w start \
    -o "-p $port -k $data -c listen_addresses=127.0.0.1 -c shared_preload_libraries=pg_stat_statements" >/dev/null
  if [ -n "$fresh" ]; then
    psql -q -v ON_ERROR_STOP=1 -h "$data" -p "$port" -U postgres -d postgres -f "$here/scott.sql"
  fi ;;
stop)
  as_owner "$bin/pg_ctl" -D "$data" -m fast -w stop >/dev/null ;;
*)
  echo "usage: $0 start|stop" >&2; exit 2 ;;
esac
