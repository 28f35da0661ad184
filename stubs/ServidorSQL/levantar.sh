#!/usr/bin/env bash
# Brings up the SQL Server stand-in: PostgreSQL (started if down), the database "inscripcion"
# (created and loaded from esquema.sql and datos.sql once), and ServidorSQL on 127.0.0.1:$PUERTO_SQL.
set -euo pipefail
cd "$(dirname "$0")"
PUERTO_SQL=${PUERTO_SQL:-14330}
pg_lsclusters -h | grep -q ' online' || pg_ctlcluster 15 main start
psql_pg() { su postgres -c "psql -v ON_ERROR_STOP=1 -qtA $*"; }
if [ -z "$(psql_pg "-c \"SELECT 1 FROM pg_database WHERE datname = 'inscripcion'\"")" ]; then
  psql_pg "-c \"CREATE ROLE inscripcion LOGIN PASSWORD 'inscripcion'\"" 2>/dev/null || true
  psql_pg "-c \"CREATE DATABASE inscripcion OWNER inscripcion\""
  PGPASSWORD=inscripcion psql -h 127.0.0.1 -U inscripcion -d inscripcion -v ON_ERROR_STOP=1 -q -f esquema.sql -f datos.sql
fi
if ! (exec 3<>/dev/tcp/127.0.0.1/$PUERTO_SQL) 2>/dev/null; then
  dotnet build -c Release -o bin/servidor -v q -nologo >/dev/null
  nohup dotnet bin/servidor/ServidorSQL.dll "$PUERTO_SQL" \
    "Host=127.0.0.1;Username=inscripcion;Password=inscripcion;Database=inscripcion" > /tmp/ServidorSQL.log 2>&1 &
  for _ in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/$PUERTO_SQL) 2>/dev/null && break; sleep 0.2; done
fi
