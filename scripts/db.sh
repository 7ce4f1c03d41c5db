#!/bin/bash
# Starts MariaDB when it is not running and (re)creates database $1 from db/schema.sql and db/seed.sql;
# with --keep as $2, a database that already exists is left as it is.
set -e
cd "$(dirname "$0")/.."
DB=${1:-unifees}
if ! mysqladmin ping >/dev/null 2>&1; then
    (service mariadb start || service mysql start) >/dev/null 2>&1 || (mysqld_safe >/dev/null 2>&1 &)
    for i in $(seq 1 30); do mysqladmin ping >/dev/null 2>&1 && break; sleep 1; done
fi
if [ "$2" = "--keep" ] && mysql -e "USE \`$DB\`" 2>/dev/null; then exit 0; fi
mysql <<SQL
CREATE USER IF NOT EXISTS 'unifees'@'127.0.0.1' IDENTIFIED BY 'unifees';
CREATE USER IF NOT EXISTS 'unifees'@'localhost' IDENTIFIED BY 'unifees';
DROP DATABASE IF EXISTS \`$DB\`;
CREATE DATABASE \`$DB\` CHARACTER SET utf8mb4 COLLATE utf8mb4_unicode_ci;
GRANT ALL ON \`$DB\`.* TO 'unifees'@'127.0.0.1';
GRANT ALL ON \`$DB\`.* TO 'unifees'@'localhost';
SQL
mysql "$DB" < GarviLin.DAL/db/schema.sql
mysql "$DB" < GarviLin.DAL/db/seed.sql
