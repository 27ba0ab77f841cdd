/* Stands in for the ERP "Dorveren" (Oracle, schema DORVEREN) that part 002 reads over ODBC.
 * A SQLite loadable extension: the SQLite ODBC driver loads it on every connection of the
 * DSN (option LoadExt=), and it attaches the DSN's database file as schema DORVEREN, so the
 * statements' names DORVEREN.REL... resolve as written. setup.sh builds it. */
#include <sqlite3ext.h>
SQLITE_EXTENSION_INIT1

int sqlite3_erpodbc_init(sqlite3 *db, char **err, const sqlite3_api_routines *api)
{
    SQLITE_EXTENSION_INIT2(api);
    char *sql = sqlite3_mprintf("ATTACH %Q AS DORVEREN", sqlite3_db_filename(db, "main"));
    int rc = sqlite3_exec(db, sql, 0, 0, err);
    sqlite3_free(sql);
    return rc;
}
