#!/usr/bin/env bash
# Stops what stubs/SqlServer/start.sh started: the SQL Server stand-in and its PostgreSQL cluster.
PGDATA=${ELRAVIA_PGDATA:-/tmp/elravia-pg}
PIDFILE=/tmp/elravia-sqlserver.pid
if [ -s "$PIDFILE" ]; then
  pid=$(cat "$PIDFILE")
  if kill -0 "$pid" 2>/dev/null; then
    kill "$pid"; for _ in $(seq 1 20); do kill -0 "$pid" 2>/dev/null || break; sleep 0.25; done
    kill -0 "$pid" 2>/dev/null && kill -9 "$pid"
  fi
  rm -f "$PIDFILE"
fi
if [ -s "$PGDATA/PG_VERSION" ]; then
  if [ "$(id -u)" = 0 ]; then runuser -u postgres -- /usr/lib/postgresql/15/bin/pg_ctl -D "$PGDATA" -m fast -w stop >/dev/null 2>&1 || true
  else /usr/lib/postgresql/15/bin/pg_ctl -D "$PGDATA" -m fast -w stop >/dev/null 2>&1 || true; fi
fi
echo "stop.sh: stopped"
