#!/bin/bash
# Creates the program's databases on a MariaDB server: the main database (default
# "retailer-basic") from db/*.sql and the log database rb_Log from db/rb_log/*.sql (files
# loaded in name order), and the database user the login screen prefills (dornemex /
# YOUR_DB_PASSWORD) with rights on both. Drops and recreates the main database, so it can be
# rerun; the log database, which every main database on the server shares, is kept.
#
#   db/create.sh [-h host] [-P port] [-u admin_user] [-p admin_password] [-d main_db] [-l log_db]
#
# Defaults (or environment): DB_HOST (none: local socket), DB_PORT, DB_ROOT_USER=root,
# DB_ROOT_PASSWORD (none), DB_NAME=retailer-basic, DB_LOG_NAME=rb_Log.
set -euo pipefail

HERE="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
HOST="${DB_HOST:-}"
PORT="${DB_PORT:-}"
ROOT_USER="${DB_ROOT_USER:-root}"
ROOT_PASSWORD="${DB_ROOT_PASSWORD:-}"
MAIN_DB="${DB_NAME:-retailer-basic}"
LOG_DB="${DB_LOG_NAME:-rb_Log}"
APP_USER="dornemex"
APP_PASSWORD="YOUR_DB_PASSWORD"

while getopts "h:P:u:p:d:l:" opt; do
  case "$opt" in
    h) HOST="$OPTARG" ;;
    P) PORT="$OPTARG" ;;
    u) ROOT_USER="$OPTARG" ;;
    p) ROOT_PASSWORD="$OPTARG" ;;
    d) MAIN_DB="$OPTARG" ;;
    l) LOG_DB="$OPTARG" ;;
    *) sed -n '2,12p' "$0"; exit 2 ;;
  esac
done

CLIENT="$(command -v mariadb || command -v mysql)"
ARGS=(-u"$ROOT_USER" --default-character-set=utf8mb4)
[ -n "$HOST" ] && ARGS+=(-h "$HOST")
[ -n "$PORT" ] && ARGS+=(-P "$PORT")
[ -n "$ROOT_PASSWORD" ] && ARGS+=(-p"$ROOT_PASSWORD")
sql() { "$CLIENT" "${ARGS[@]}" "$@"; }

# The program names tables in several letter cases; the server must compare them case-blind.
LCTN="$(sql -N -B -e 'SELECT @@lower_case_table_names')"
if [ "$LCTN" = "0" ]; then
  echo "create.sh: the server has lower_case_table_names=0; the program needs 1." >&2
  echo "  Install $HERE/dornemex-server.cnf as /etc/mysql/mariadb.conf.d/60-dornemex.cnf and restart MariaDB." >&2
  exit 1
fi

echo "Creating \`$MAIN_DB\` and \`$LOG_DB\`"
sql <<SQL
DROP DATABASE IF EXISTS \`$MAIN_DB\`;
CREATE DATABASE \`$MAIN_DB\` CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE DATABASE IF NOT EXISTS \`$LOG_DB\` CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE USER IF NOT EXISTS '$APP_USER'@'localhost' IDENTIFIED BY '$APP_PASSWORD';
CREATE USER IF NOT EXISTS '$APP_USER'@'127.0.0.1' IDENTIFIED BY '$APP_PASSWORD';
ALTER USER '$APP_USER'@'localhost' IDENTIFIED BY '$APP_PASSWORD';
ALTER USER '$APP_USER'@'127.0.0.1' IDENTIFIED BY '$APP_PASSWORD';
GRANT ALL PRIVILEGES ON \`$MAIN_DB\`.* TO '$APP_USER'@'localhost';
GRANT ALL PRIVILEGES ON \`$MAIN_DB\`.* TO '$APP_USER'@'127.0.0.1';
GRANT ALL PRIVILEGES ON \`$LOG_DB\`.* TO '$APP_USER'@'localhost';
GRANT ALL PRIVILEGES ON \`$LOG_DB\`.* TO '$APP_USER'@'127.0.0.1';
-- The backup (Frm_GenerateBackupAndEmail) dumps the database with its routines as this user;
-- reading the body of a routine it did not define needs SELECT on mysql.proc.
GRANT SELECT ON mysql.proc TO '$APP_USER'@'localhost';
GRANT SELECT ON mysql.proc TO '$APP_USER'@'127.0.0.1';
FLUSH PRIVILEGES;
SQL

shopt -s nullglob
for f in "$HERE"/*.sql; do
  echo "  $MAIN_DB < $(basename "$f")"
  sql "$MAIN_DB" < "$f"
done
# Stand-ins of the outside databases (db/standins/), loaded with the main database as the current one.
for f in "$HERE"/standins/*.sql; do
  echo "  $MAIN_DB < standins/$(basename "$f")"
  sql "$MAIN_DB" < "$f"
done
for f in "$HERE"/rb_log/*.sql; do
  echo "  $LOG_DB < rb_log/$(basename "$f")"
  sql "$LOG_DB" < "$f"
done
echo "Done."
