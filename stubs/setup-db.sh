#!/usr/bin/env bash
# Creates the stand-in databases on this machine's PostgreSQL (run as root): "orca", the stand-in for
# the ORCA receipt system's database (stubs/orca.sql), and "taiindoc", the server database where
# certificates are recorded (src/退院証明データ.sql). Both are dropped and made anew.
set -e
here=$(cd "$(dirname "$0")" && pwd)
su postgres -c psql <<'SQL'
DROP DATABASE IF EXISTS orca;
DROP DATABASE IF EXISTS taiindoc;
DO $$ BEGIN
  IF NOT EXISTS (SELECT FROM pg_roles WHERE rolname = 'orca') THEN CREATE ROLE orca LOGIN PASSWORD 'orca'; END IF;
END $$;
CREATE DATABASE orca OWNER orca ENCODING 'UTF8' TEMPLATE template0;
CREATE DATABASE taiindoc OWNER orca ENCODING 'UTF8' TEMPLATE template0;
SQL
export PGPASSWORD=orca
psql -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -U orca -d orca -f "$here/orca.sql"
psql -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -U orca -d taiindoc -f "$here/../src/退院証明データ.sql"
