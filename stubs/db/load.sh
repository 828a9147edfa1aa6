#!/usr/bin/env bash
# Starts the local PostgreSQL that stands in for the maker's Oracle server, and loads the
# schema, the message texts and the sample data (127.0.0.1, database/user/password sk0421).
set -euo pipefail
cd "$(dirname "$0")"
ver=$(ls /usr/lib/postgresql | sort -n | tail -1)
pg_ctlcluster "$ver" main status >/dev/null 2>&1 || pg_ctlcluster "$ver" main start
su postgres -c "psql -qtAc \"SELECT 1 FROM pg_roles WHERE rolname='sk0421'\"" | grep -q 1 ||
    su postgres -c "psql -qc \"CREATE ROLE sk0421 LOGIN PASSWORD 'sk0421'\""
su postgres -c "psql -qtAc \"SELECT 1 FROM pg_database WHERE datname='sk0421'\"" | grep -q 1 ||
    su postgres -c "createdb -O sk0421 sk0421"
for f in schema.sql messages.sql sample.sql; do
    PGPASSWORD=sk0421 psql -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -U sk0421 sk0421 -f "$f" >/dev/null
done
