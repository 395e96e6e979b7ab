#!/bin/sh
# Part of the Jet stand-in (stubs/OleDb.vb): makes DATA/DATABASE.mdb and DATA/CLASSIFER.mdb, which
# here are SQLite databases, from the SQL beside them when they are missing.
cd "$(dirname "$0")/../DATA" || exit 1
for db in DATABASE CLASSIFER; do
    [ -f "$db.mdb" ] || sqlite3 "$db.mdb" < "$db.sql" || exit 1
done
