#!/bin/bash
# Starts a private MariaDB on 127.0.0.1:${DB_PORT:-3306} with its data under run/mariadb, and
# loads db/schema.sql (schema + seed rows) when the database is new. Safe to run twice.
set -e
ROOT="$(cd "$(dirname "$0")/.." && pwd)"
DATA="$ROOT/run/mariadb"
SOCK="$DATA/mysqld.sock"
PORT="${DB_PORT:-3306}"
# A server already answering on this port with the program's database (e.g. started from another
# checkout) is used as it is.
if mariadb --no-defaults -h 127.0.0.1 -P "$PORT" -u evdadex -pevdadex -e "USE belralio" >/dev/null 2>&1; then
  echo "MariaDB ready on 127.0.0.1:$PORT"
  exit 0
fi
mkdir -p "$DATA"
if [ ! -d "$DATA/db/mysql" ]; then
  mariadb-install-db --no-defaults --datadir="$DATA/db" --user="$(id -un)" --auth-root-authentication-method=socket >"$DATA/install.log" 2>&1
fi
if ! mariadb --no-defaults -S "$SOCK" -u root -e "SELECT 1" >/dev/null 2>&1; then
  mariadbd --no-defaults --datadir="$DATA/db" --socket="$SOCK" --port="$PORT" --bind-address=127.0.0.1 \
    --pid-file="$DATA/mysqld.pid" --lower-case-table-names=1 --sql-mode=NO_ENGINE_SUBSTITUTION \
    --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci --user="$(id -un)" \
    --log-error="$DATA/error.log" >/dev/null 2>&1 &
  for i in $(seq 1 60); do
    mariadb --no-defaults -S "$SOCK" -u root -e "SELECT 1" >/dev/null 2>&1 && break
    sleep 0.5
  done
fi
if ! mariadb --no-defaults -S "$SOCK" -u root -e "USE belralio" >/dev/null 2>&1; then
  mariadb --no-defaults -S "$SOCK" -u root <<SQL
CREATE DATABASE belralio CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE USER IF NOT EXISTS 'evdadex'@'127.0.0.1' IDENTIFIED BY 'evdadex';
CREATE USER IF NOT EXISTS 'evdadex'@'localhost' IDENTIFIED BY 'evdadex';
GRANT ALL ON *.* TO 'evdadex'@'127.0.0.1';
GRANT ALL ON *.* TO 'evdadex'@'localhost';
SQL
  mariadb --no-defaults -S "$SOCK" -u root belralio < "$ROOT/db/schema.sql"
fi
echo "MariaDB ready on 127.0.0.1:$PORT (socket $SOCK)"
