#!/bin/bash
# Creates (again) the database named in $1 (default: permisos), the user permisos/permisos that
# the program connects with, and loads the schema and seed rows of db/*.sql in order.
# Run as root on the machine of the MariaDB server.
set -e
BASE="${1:-permisos}"
cd "$(dirname "$0")"
mariadb -e "DROP DATABASE IF EXISTS \`$BASE\`; CREATE DATABASE \`$BASE\` CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE USER IF NOT EXISTS 'permisos'@'localhost' IDENTIFIED BY 'permisos';
CREATE USER IF NOT EXISTS 'permisos'@'127.0.0.1' IDENTIFIED BY 'permisos';
GRANT ALL ON \`$BASE\`.* TO 'permisos'@'localhost'; GRANT ALL ON \`$BASE\`.* TO 'permisos'@'127.0.0.1';"
for f in [0-9]*.sql; do mariadb --default-character-set=utf8mb4 "$BASE" < "$f"; done
