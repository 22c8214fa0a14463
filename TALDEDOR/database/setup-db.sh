#!/usr/bin/env bash
# Sets up the local MariaDB for TALDEDOR (run as root on Debian with mariadb-server installed).
#   setup-db.sh          server settings, start, user; creates and loads the database if missing
#   setup-db.sh --reset  the same, but drops and recreates the database
# Database taldedor (or $TALDEDOR_DB), user taldedor / password taldedor, on 127.0.0.1:3306.
set -euo pipefail

DIR="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
DB="${TALDEDOR_DB:-taldedor}"
CNF=/etc/mysql/mariadb.conf.d/99-taldedor.cnf
RESET=0
case "${1:-}" in
  --reset) RESET=1 ;;
  "") ;;
  *) echo "usage: $0 [--reset]" >&2; exit 2 ;;
esac

MYSQL=$(command -v mariadb || command -v mysql)
ADMIN=$(command -v mariadb-admin || command -v mysqladmin)

# Server settings the SQL needs.
NEW_CNF='[mysqld]
sql_mode = NO_ENGINE_SUBSTITUTION
lower_case_table_names = 1
character-set-server = utf8mb4
collation-server = utf8mb4_general_ci
default-storage-engine = InnoDB
bind-address = 127.0.0.1
port = 3306'
CHANGED=0
if [ ! -f "$CNF" ] || [ "$(cat "$CNF")" != "$NEW_CNF" ]; then
  mkdir -p "$(dirname "$CNF")"
  printf '%s\n' "$NEW_CNF" > "$CNF"
  CHANGED=1
fi

running() { "$ADMIN" -uroot ping >/dev/null 2>&1; }

wait_up() {
  for _ in $(seq 1 60); do
    running && return 0
    sleep 1
  done
  echo "MariaDB did not come up" >&2
  exit 1
}

start_server() {
  if service mariadb start >/dev/null 2>&1 && wait_up; then return 0; fi
  # No init system: start the server directly.
  install -d -o mysql -g mysql /run/mysqld
  (mysqld_safe >/dev/null 2>&1 &)
  wait_up
}

if ! running; then
  start_server
elif [ "$CHANGED" = 1 ]; then
  if ! { service mariadb restart >/dev/null 2>&1 && wait_up; }; then
    "$ADMIN" -uroot shutdown
    for _ in $(seq 1 60); do running || break; sleep 1; done
    start_server
  fi
fi

sql() { "$MYSQL" -uroot "$@"; }

if [ "$RESET" = 1 ]; then
  sql -e "DROP DATABASE IF EXISTS $DB"
fi

sql -e "CREATE USER IF NOT EXISTS 'taldedor'@'localhost' IDENTIFIED BY 'taldedor';
CREATE USER IF NOT EXISTS 'taldedor'@'127.0.0.1' IDENTIFIED BY 'taldedor';
ALTER USER 'taldedor'@'localhost' IDENTIFIED BY 'taldedor';
ALTER USER 'taldedor'@'127.0.0.1' IDENTIFIED BY 'taldedor';
GRANT ALL PRIVILEGES ON $DB.* TO 'taldedor'@'localhost';
GRANT ALL PRIVILEGES ON $DB.* TO 'taldedor'@'127.0.0.1';"

if [ -z "$(sql -N -e "SHOW DATABASES LIKE '$DB'")" ]; then
  sql -e "CREATE DATABASE $DB CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci"
  # schema.sql and seed.sql first, then the tables, views and rows of the other screens (every other *.sql, by name).
  ok=1
  for f in "$DIR/schema.sql" "$DIR/seed.sql" $(ls "$DIR"/*.sql | grep -v -e '/schema.sql$' -e '/seed.sql$' | sort); do
    sql "$DB" < "$f" || { ok=0; echo "failed: $f" >&2; break; }
  done
  if [ "$ok" = 0 ]; then
    sql -e "DROP DATABASE IF EXISTS $DB"
    echo "loading the schema failed" >&2
    exit 1
  fi
  echo "database $DB created"
else
  echo "database $DB exists (use --reset to recreate it)"
fi
