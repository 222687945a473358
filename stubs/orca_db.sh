#!/usr/bin/env bash
# Starts this machine's PostgreSQL and gives it the ORCA stand-in: role orca (password orca),
# database orca and the tables of orca_schema.sql. Run as root; safe to run again.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
service postgresql start
psql_pg() { su postgres -c "psql -v ON_ERROR_STOP=1 -tAc \"$1\""; }
[ "$(psql_pg "SELECT 1 FROM pg_roles WHERE rolname='orca'")" = 1 ] || psql_pg "CREATE ROLE orca LOGIN PASSWORD 'orca'"
[ "$(psql_pg "SELECT 1 FROM pg_database WHERE datname='orca'")" = 1 ] || psql_pg "CREATE DATABASE orca OWNER orca"
if [ "$(PGPASSWORD=orca psql -h 127.0.0.1 -U orca -d orca -tAc "SELECT to_regclass('tbl_seikyu_main') IS NOT NULL")" != t ]; then
  PGPASSWORD=orca psql -v ON_ERROR_STOP=1 -h 127.0.0.1 -U orca -d orca -f "$here/orca_schema.sql"
fi
