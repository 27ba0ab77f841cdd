#!/bin/sh
# Sets up the stand-in for the ERP "Dorveren" (Oracle, schema DORVEREN, behind the ODBC DSNs PEWS and
# DEVELOPMENT_PEWS): starts Debian's PostgreSQL on 127.0.0.1, creates the login read/read and an empty ERP
# database from db/ERP.sql, and writes both DSNs, served by Debian's PostgreSQL ODBC driver (unixodbc,
# odbc-postgresql), into the system odbc.ini. Needs postgresql, odbc-postgresql, and root.
set -e
here=$(cd "$(dirname "$0")" && pwd)
root=$(cd "$here/../.." && pwd)
ver=$(ls /etc/postgresql | sort -n | tail -1)
echo "listen_addresses = '127.0.0.1'" > "/etc/postgresql/$ver/main/conf.d/erp-standin.conf"
pg_ctlcluster "$ver" main restart
runuser -u postgres -- psql -q -v ON_ERROR_STOP=1 <<'EOF'
SET client_min_messages = warning;
DROP DATABASE IF EXISTS erp WITH (FORCE);
DROP ROLE IF EXISTS read;
CREATE ROLE read LOGIN PASSWORD 'read';
CREATE DATABASE erp OWNER read ENCODING 'UTF8' LOCALE 'C' TEMPLATE template0;
EOF
PGPASSWORD=read psql -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -U read -d erp -f "$root/db/ERP.sql"
for dsn in PEWS DEVELOPMENT_PEWS; do
    printf '[%s]\nDescription=ERP Dorveren (stand-in)\nDriver=PostgreSQL Unicode\nServername=127.0.0.1\nPort=5432\nDatabase=erp\nUsername=read\nPassword=read\n\n' \
        "$dsn"
done | odbcinst -i -s -l -r
