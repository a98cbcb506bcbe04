#!/usr/bin/env bash
# Starts the SQL Server stand-in: a local PostgreSQL 15 cluster holding the elravia database
# (compat.sql and db/*.sql loaded when the database is new) and the TDS server on 127.0.0.1:1433.
# Idempotent. ELRAVIA_RESET=1 drops and reloads the database. ELRAVIA_PGDATA moves the cluster.
set -euo pipefail
HERE=$(cd "$(dirname "$0")" && pwd)
ROOT=$(cd "$HERE/../.." && pwd)
PGBIN=/usr/lib/postgresql/15/bin
PGDATA=${ELRAVIA_PGDATA:-/tmp/elravia-pg}
PGPORT=55432
DB=elravia
TDSPORT=${ELRAVIA_TDS_PORT:-1433}
LOG=/tmp/elravia-sqlserver.log
PIDFILE=/tmp/elravia-sqlserver.pid
DLL="$HERE/bin/Release/net10.0/SqlServer.dll"
export PGOPTIONS="-c client_min_messages=warning"
PSQL=(psql -h 127.0.0.1 -p "$PGPORT" -U postgres -X -q -v ON_ERROR_STOP=1)

as_pg() { if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi; }
port_open() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }

# 1. PostgreSQL cluster
if [ ! -s "$PGDATA/PG_VERSION" ]; then
  mkdir -p "$PGDATA"
  [ "$(id -u)" = 0 ] && chown postgres:postgres "$PGDATA"
  as_pg "$PGBIN/initdb" -D "$PGDATA" -U postgres --auth=trust -E UTF8 --locale=C.UTF-8 >/dev/null
  cat >> "$PGDATA/postgresql.conf" <<CONF
listen_addresses = '127.0.0.1'
port = $PGPORT
unix_socket_directories = ''
max_connections = 200
CONF
fi
if ! as_pg "$PGBIN/pg_ctl" -D "$PGDATA" status >/dev/null 2>&1; then
  as_pg "$PGBIN/pg_ctl" -D "$PGDATA" -l "$PGDATA/server.log" -w -t 60 start >/dev/null
fi

# 2. Database: created and loaded when missing (or on ELRAVIA_RESET=1)
if [ "${ELRAVIA_RESET:-0}" = 1 ]; then
  "${PSQL[@]}" -d postgres -c "DROP DATABASE IF EXISTS $DB WITH (FORCE)"
fi
if [ -z "$("${PSQL[@]}" -d postgres -tAc "SELECT 1 FROM pg_database WHERE datname='$DB'")" ]; then
  "${PSQL[@]}" -d postgres -c "CREATE DATABASE $DB"
  for f in "$HERE/compat.sql" $(ls "$ROOT"/db/*.sql 2>/dev/null | LC_ALL=C sort); do
    if ! "${PSQL[@]}" -d "$DB" -f "$f" >/dev/null; then
      echo "start.sh: loading $f failed; database $DB dropped" >&2
      "${PSQL[@]}" -d postgres -c "DROP DATABASE IF EXISTS $DB WITH (FORCE)"
      exit 1
    fi
  done
  echo "start.sh: database $DB loaded"
fi

# 3. The TDS server
if [ -s "$PIDFILE" ] && kill -0 "$(cat "$PIDFILE")" 2>/dev/null && port_open "$TDSPORT"; then
  echo "start.sh: SQL Server stand-in already running on 127.0.0.1:$TDSPORT"; exit 0
fi
if [ ! -f "$DLL" ] || [ -n "$(find "$HERE" -maxdepth 1 \( -name '*.vb' -o -name '*.vbproj' \) -newer "$DLL")" ]; then
  dotnet build "$HERE/SqlServer.vbproj" -c Release -nologo -v q >/tmp/elravia-sqlserver-build.log 2>&1 \
    || { cat /tmp/elravia-sqlserver-build.log >&2; exit 1; }
fi
ELRAVIA_TDS_PORT=$TDSPORT ELRAVIA_PGPORT=$PGPORT ELRAVIA_DB_DIR="$ROOT/db" nohup dotnet "$DLL" >"$LOG" 2>&1 &
echo $! > "$PIDFILE"
for _ in $(seq 1 60); do
  if port_open "$TDSPORT"; then echo "start.sh: SQL Server stand-in on 127.0.0.1:$TDSPORT (log $LOG)"; exit 0; fi
  kill -0 "$(cat "$PIDFILE")" 2>/dev/null || break
  sleep 0.5
done
echo "start.sh: the stand-in did not start; see $LOG" >&2; cat "$LOG" >&2; exit 1
