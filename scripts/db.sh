#!/usr/bin/env bash
# Starts MariaDB on this machine (if it is not running) with the settings the program's SQL
# needs, and loads the schema into the named database (default: torrivo), anew.
#   bash scripts/db.sh [database]
set -euo pipefail
db=${1:-torrivo}
here=$(cd "$(dirname "$0")/.." && pwd)
cnf=/etc/mysql/mariadb.conf.d/99-torrivo.cnf
if [ ! -f "$cnf" ]; then
  cat > "$cnf" <<'CNF'
[mysqld]
# The code writes table names in both cases (SETTINGS and Settings), uses double-quoted
# strings and loose GROUP BY.
lower_case_table_names = 1
sql_mode = ''
bind-address = 127.0.0.1
CNF
  (mysqladmin ping >/dev/null 2>&1 && mysqladmin shutdown) || true
fi
if ! mysqladmin ping >/dev/null 2>&1; then
  mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld
  (mysqld_safe >/dev/null 2>&1 9>&- &)
  for _ in $(seq 60); do mysqladmin ping >/dev/null 2>&1 && break; sleep 1; done
fi
mysql -uroot <<SQL
DROP DATABASE IF EXISTS \`$db\`;
CREATE DATABASE \`$db\` CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS 'torrivo'@'localhost' IDENTIFIED BY 'torrivo';
CREATE USER IF NOT EXISTS 'torrivo'@'127.0.0.1' IDENTIFIED BY 'torrivo';
GRANT ALL ON \`$db\`.* TO 'torrivo'@'localhost';
GRANT ALL ON \`$db\`.* TO 'torrivo'@'127.0.0.1';
SQL
mysql -uroot "$db" < "$here/001_TorriVo/db/torrivo.sql"
echo "database $db loaded"
