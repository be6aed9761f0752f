#!/bin/bash
# Starts Debian's MariaDB as the SQL Server stand-in's server: its own data folder (created when
# absent), lower-case table names, utf8mb4, TCP on 127.0.0.1, and the login SA/SA the program
# uses by default. Returns once the server answers. MARIADB_DATA may name another data folder.
set -e
DATA="${MARIADB_DATA:-/tmp/ralbetra-mariadb}"
PORT="${MARIADB_PORT:-3306}"
if mariadb-admin --protocol=tcp -h127.0.0.1 -P"$PORT" -uSA -pSA ping >/dev/null 2>&1; then exit 0; fi
if [ ! -d "$DATA/mysql" ]; then
  mkdir -p "$DATA"
  mariadb-install-db --user=root --datadir="$DATA" --auth-root-authentication-method=normal \
    --lower-case-table-names=1 >"$DATA.install.log" 2>&1
  NEW=1
fi
mkdir -p /run/mysqld
mariadbd --user=root --datadir="$DATA" --socket="$DATA/mysqld.sock" --port="$PORT" \
  --bind-address=127.0.0.1 --lower-case-table-names=1 --character-set-server=utf8mb4 \
  --collation-server=utf8mb4_general_ci --sql-mode=NO_ENGINE_SUBSTITUTION \
  --log-bin-trust-function-creators=1 --pid-file="$DATA/mysqld.pid" >"$DATA.log" 2>&1 &
for i in $(seq 1 60); do
  if mariadb-admin --socket="$DATA/mysqld.sock" -uroot ping >/dev/null 2>&1; then break; fi
  sleep 1
done
if [ -n "$NEW" ]; then
  mariadb --socket="$DATA/mysqld.sock" -uroot -e "CREATE USER IF NOT EXISTS 'SA'@'%' IDENTIFIED BY 'SA'; CREATE USER IF NOT EXISTS 'SA'@'localhost' IDENTIFIED BY 'SA'; GRANT ALL ON *.* TO 'SA'@'%' WITH GRANT OPTION; GRANT ALL ON *.* TO 'SA'@'localhost' WITH GRANT OPTION; FLUSH PRIVILEGES;"
fi
mariadb-admin --protocol=tcp -h127.0.0.1 -P"$PORT" -uSA -pSA ping
