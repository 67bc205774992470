#!/usr/bin/env bash
# Stand-in für den SQL-Anywhere-Datenbankserver der WWS: startet MariaDB (Debians mariadb-server)
# nur lokal über den Socket /run/ups4-mariadb/mysqld.sock mit --sql-mode=MSSQL, legt die
# Datenbank "wws" und den Benutzer "ups4" (Kennwort "ups4") an und lädt db/schema.sql.
# Der DSN "WWS" der .config (appSettings "SQLAnywhere.DSN.WWS") zeigt hierher. Mehrfach aufrufbar.
set -euo pipefail
cd "$(dirname "$0")/../.."
DATEN=/var/lib/ups4-mariadb
SOCKET=/run/ups4-mariadb/mysqld.sock
if ! mariadb-admin --socket="$SOCKET" ping >/dev/null 2>&1; then
    mkdir -p "$(dirname "$SOCKET")" && chown mysql:mysql "$(dirname "$SOCKET")"
    if [ ! -d "$DATEN/mysql" ]; then
        mariadb-install-db --no-defaults --user=mysql --datadir="$DATEN" >/dev/null
    fi
    setsid mariadbd --no-defaults --user=mysql --datadir="$DATEN" --socket="$SOCKET" --skip-networking \
        --pid-file="$(dirname "$SOCKET")/mysqld.pid" --log-error="$DATEN/fehler.log" \
        --sql-mode=MSSQL --lower-case-table-names=1 \
        --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci </dev/null >/dev/null 2>&1 &
    for i in $(seq 1 100); do mariadb-admin --socket="$SOCKET" ping >/dev/null 2>&1 && break; sleep 0.2; done
fi
mariadb --default-character-set=utf8mb4 --socket="$SOCKET" -e "CREATE DATABASE IF NOT EXISTS wws;
    CREATE USER IF NOT EXISTS 'ups4'@'localhost' IDENTIFIED BY 'ups4';
    GRANT ALL ON wws.* TO 'ups4'@'localhost';"
mariadb --default-character-set=utf8mb4 --socket="$SOCKET" wws < db/schema.sql
