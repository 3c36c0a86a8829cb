#!/bin/bash
# SQL Server stand-in start script: starts PostgreSQL (as user postgres, data under /tmp) and the TDS stand-in on 127.0.0.1:1433.
# Usage: bash stubs/SqlServer/start.sh      (idempotent; env: PGDATA_DIR, PG_PORT, TDS_PORT)
set -e
HERE=$(cd "$(dirname "$0")" && pwd)
PGBIN=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -1)
PGDATA_DIR=${PGDATA_DIR:-/tmp/sqlserver-standin/pgdata}
PG_PORT=${PG_PORT:-5432}
TDS_PORT=${TDS_PORT:-1433}
LOG_DIR=$(dirname "$PGDATA_DIR")
mkdir -p "$LOG_DIR"
RUNAS=""
if [ "$(id -u)" = "0" ]; then
  chown postgres "$LOG_DIR"
  RUNAS="runuser -u postgres --"
fi
if [ ! -f "$PGDATA_DIR/PG_VERSION" ]; then
  # ICU Spanish collation: case-insensitive citext sorts as SQL Server's CI_AS collations do (ñ after n)
  $RUNAS "$PGBIN/initdb" -D "$PGDATA_DIR" -U postgres --auth=trust -E UTF8 --locale=C.UTF-8 --locale-provider=icu --icu-locale=es >"$LOG_DIR/initdb.log"
fi
if ! "$PGBIN/pg_isready" -h 127.0.0.1 -p "$PG_PORT" -q; then
  $RUNAS "$PGBIN/pg_ctl" -D "$PGDATA_DIR" -l "$LOG_DIR/postgres.log" -w \
    -o "-h 127.0.0.1 -p $PG_PORT -k $LOG_DIR -c max_connections=1000 -c fsync=off -c full_page_writes=off -c synchronous_commit=off" start
fi
# the stand-in (dotnet, net10)
if ! (exec 3<>/dev/tcp/127.0.0.1/$TDS_PORT) 2>/dev/null; then
  dotnet build "$HERE/SqlServerStandIn.vbproj" -c Release -o "$HERE/bin" >"$LOG_DIR/build.log" 2>&1 || { cat "$LOG_DIR/build.log"; exit 1; }
  TDS_PORT=$TDS_PORT PG_PORT=$PG_PORT nohup dotnet "$HERE/bin/SqlServerStandIn.dll" >"$LOG_DIR/standin.log" 2>&1 &
  echo $! >"$LOG_DIR/standin.pid"
  i=0
  until (exec 3<>/dev/tcp/127.0.0.1/$TDS_PORT) 2>/dev/null; do
    i=$((i+1)); [ $i -gt 120 ] && { echo "stand-in did not start"; cat "$LOG_DIR/standin.log"; exit 1; }
    sleep 0.5
  done
fi
echo "SQL Server stand-in listening on 127.0.0.1:$TDS_PORT (PostgreSQL on 127.0.0.1:$PG_PORT)"
