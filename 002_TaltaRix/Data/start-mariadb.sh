#!/usr/bin/env bash
# Starts a private MariaDB for TaltaRix's MySQL branch (development and CI) and loads the
# schema and first-run rows into it.
#   bash start-mariadb.sh [DATADIR] [DATABASE]      (defaults: /tmp/taltarix-mariadb, taltarix)
# Server: 127.0.0.1:3306 (the port the program fixes), lower_case_table_names=1, utf8mb4.
# Program login (DatabaseOption.txt): user taltarix, password taltarix (mysql_native_password).
# If the server of DATADIR already runs, it only (re)loads; schema.sql and seed.sql can be run
# again without harm. TALTARIX_DB_RESET=1 drops the database first.
set -euo pipefail
here="$(cd "$(dirname "$0")" && pwd)"
dir="${1:-/tmp/taltarix-mariadb}"
db="${2:-taltarix}"
sock="$dir/sock"
sql() { mariadb --socket="$sock" -uroot "$@"; }

mkdir -p "$dir"
dir="$(cd "$dir" && pwd)"
sock="$dir/sock"
if ! mariadb-admin --socket="$sock" -uroot ping >/dev/null 2>&1; then
  if [ ! -d "$dir/mysql" ]; then
    mariadb-install-db --user=root --datadir="$dir" >"$dir/install.log" 2>&1
  fi
  if mariadb-admin -h127.0.0.1 -P3306 ping >/dev/null 2>&1; then
    echo "Port 3306 is taken by another server; stop it or pass its DATADIR." >&2; exit 1
  fi
  nohup mariadbd --user=root --datadir="$dir" --socket="$sock" --port=3306 \
    --bind-address=127.0.0.1 --lower-case-table-names=1 --pid-file="$dir/mariadbd.pid" \
    --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci --max-connections=2000 \
    --log-error="$dir/error.log" >/dev/null 2>&1 &
  pid=$!
  for _ in $(seq 60); do
    mariadb-admin --socket="$sock" -uroot ping >/dev/null 2>&1 && break
    kill -0 "$pid" 2>/dev/null || break
    sleep 0.5
  done
  mariadb-admin --socket="$sock" -uroot ping >/dev/null || { tail -20 "$dir/error.log" >&2; exit 1; }
fi

if [ "${TALTARIX_DB_RESET:-0}" = 1 ]; then sql -e "DROP DATABASE IF EXISTS \`$db\`"; fi
sql <<SQL
CREATE DATABASE IF NOT EXISTS \`$db\` CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE USER IF NOT EXISTS 'taltarix'@'localhost' IDENTIFIED VIA mysql_native_password USING PASSWORD('taltarix');
CREATE USER IF NOT EXISTS 'taltarix'@'%' IDENTIFIED VIA mysql_native_password USING PASSWORD('taltarix');
GRANT ALL PRIVILEGES ON \`$db\`.* TO 'taltarix'@'localhost';
GRANT ALL PRIVILEGES ON \`$db\`.* TO 'taltarix'@'%';
SQL
sql "$db" <"$here/schema.sql"
sql "$db" <"$here/seed.sql"
echo "MariaDB ready: 127.0.0.1:3306 database $db (user taltarix), socket $sock"
