#!/usr/bin/env bash
# Creates the program's databases from db/: one database a folder db/<database>/, each *.sql in it
# (tables and the seed rows a first start needs; safe to run again), and the login user the program's
# default settings name (melrelia / melrelia on localhost). Run as a MariaDB administrator (root).
set -euo pipefail
cd "$(dirname "$0")"
shopt -s nullglob
sql="mariadb ${MARIADB_ARGS:-}"
for dir in */; do
  db=${dir%/}
  $sql -e "CREATE DATABASE IF NOT EXISTS \`$db\` CHARACTER SET utf8mb4"
  for f in "$dir"*.sql; do
    [ -e "$f" ] || continue
    $sql "$db" < "$f"
  done
done
$sql -e "CREATE USER IF NOT EXISTS 'melrelia'@'localhost' IDENTIFIED BY 'melrelia';
CREATE USER IF NOT EXISTS 'melrelia'@'127.0.0.1' IDENTIFIED BY 'melrelia';
GRANT ALL PRIVILEGES ON *.* TO 'melrelia'@'localhost';
GRANT ALL PRIVILEGES ON *.* TO 'melrelia'@'127.0.0.1';
FLUSH PRIVILEGES;"
dirs=(*/); echo "db: loaded ${#dirs[@]} databases"
