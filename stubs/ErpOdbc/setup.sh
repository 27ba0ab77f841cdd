#!/bin/sh
# Sets up the stand-in for the ERP "Dorveren" (Oracle behind the ODBC DSNs PEWS and DEVELOPMENT_PEWS):
# builds the SQLite extension erpodbc.so, creates an empty ERP database from db/ERP.sql and writes both
# DSNs, served by Debian's SQLite ODBC driver (unixodbc, libsqliteodbc), into the system odbc.ini.
# Needs gcc, libsqlite3-dev, sqlite3, and root for odbc.ini.
set -e
here=$(cd "$(dirname "$0")" && pwd)
root=$(cd "$here/../.." && pwd)
out="$here/obj"
mkdir -p "$out"
gcc -shared -fPIC -O2 -o "$out/erpodbc.so" "$here/erpodbc.c"
rm -f "$out/erp.db"
sqlite3 "$out/erp.db" < "$root/db/ERP.sql"
chmod a+rw "$out" "$out/erp.db"
for dsn in PEWS DEVELOPMENT_PEWS; do
    printf '[%s]\nDescription=ERP Dorveren (stand-in)\nDriver=SQLite3\nDatabase=%s\nLoadExt=%s\nTimeout=10000\n\n' \
        "$dsn" "$out/erp.db" "$out/erpodbc.so"
done > "$out/odbc.ini"
odbcinst -i -s -l -f "$out/odbc.ini"
