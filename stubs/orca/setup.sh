#!/usr/bin/env bash
# Stand-in for the ORCA database server: starts the machine's PostgreSQL when it isn't running,
# creates role orca (password ORCA_DB_PASSWORD, default orca) and database orca, and loads
# schema.sql and data.sql afresh. Run as root.
set -euo pipefail
cd "$(dirname "$0")"
PASSWORD="${ORCA_DB_PASSWORD:-orca}"

if ! pg_lsclusters --no-header | grep -q online; then
    CLUSTER=$(pg_lsclusters --no-header | head -n 1 | awk '{print $1, $2}')
    pg_ctlcluster $CLUSTER start
fi

su postgres -c "psql -q -v ON_ERROR_STOP=1" <<SQL
SELECT 'CREATE ROLE orca LOGIN' WHERE NOT EXISTS (SELECT 1 FROM pg_roles WHERE rolname = 'orca')\gexec
ALTER ROLE orca PASSWORD '$PASSWORD';
SELECT 'CREATE DATABASE orca OWNER orca ENCODING ''UTF8'' TEMPLATE template0' WHERE NOT EXISTS (SELECT 1 FROM pg_database WHERE datname = 'orca')\gexec
SQL

PGPASSWORD="$PASSWORD" psql -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -U orca -d orca -f schema.sql -f data.sql
echo "ORCA stand-in database ready: 127.0.0.1:5432, database orca, user orca"
