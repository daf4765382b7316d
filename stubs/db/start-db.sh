#!/bin/bash
# Starts the MariaDB server of the H0302KG stand-in data layer and makes its database (run as root).
#   start-db.sh [DBNAME] [--fresh]
# DBNAME defaults to H0302KG. A database that does not exist yet is created and loaded with
# src/DB/schema.sql and stubs/db/sample.sql; with --fresh an existing one is dropped and reloaded.
# The user h0302kg (password h0302kg) may use every database whose name starts with H0302KG.
# The server listens on 127.0.0.1:3306. Safe to run again.
set -euo pipefail

DIR="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
SCHEMA="$DIR/../../src/DB/schema.sql"
SAMPLE="$DIR/sample.sql"

DB="H0302KG"
FRESH=0
for a in "$@"; do
    case "$a" in
        --fresh) FRESH=1 ;;
        *) DB="$a" ;;
    esac
done
if [[ ! "$DB" =~ ^[A-Za-z0-9_]+$ ]]; then
    echo "start-db.sh: bad database name: $DB" >&2
    exit 2
fi

# 1. Server
if ! mariadb-admin ping >/dev/null 2>&1; then
    service mariadb start >/dev/null 2>&1 || true
    if ! mariadb-admin ping >/dev/null 2>&1; then
        mkdir -p /run/mysqld
        chown mysql:mysql /run/mysqld
        nohup mysqld_safe >/dev/null 2>&1 &
    fi
    for _ in $(seq 1 60); do
        mariadb-admin ping >/dev/null 2>&1 && break
        sleep 1
    done
    if ! mariadb-admin ping >/dev/null 2>&1; then
        echo "start-db.sh: MariaDB did not start" >&2
        exit 1
    fi
fi

# 2. User
mariadb <<SQL
CREATE USER IF NOT EXISTS 'h0302kg'@'localhost' IDENTIFIED BY 'h0302kg';
CREATE USER IF NOT EXISTS 'h0302kg'@'127.0.0.1' IDENTIFIED BY 'h0302kg';
GRANT ALL PRIVILEGES ON \`H0302KG%\`.* TO 'h0302kg'@'localhost';
GRANT ALL PRIVILEGES ON \`H0302KG%\`.* TO 'h0302kg'@'127.0.0.1';
FLUSH PRIVILEGES;
SQL

# 3. Database
EXISTS=$(mariadb -N -B -e "SELECT COUNT(*) FROM information_schema.SCHEMATA WHERE SCHEMA_NAME = '$DB'")
if [[ "$EXISTS" != "0" && "$FRESH" == "1" ]]; then
    mariadb -e "DROP DATABASE \`$DB\`"
    EXISTS=0
fi
if [[ "$EXISTS" == "0" ]]; then
    mariadb -e "CREATE DATABASE \`$DB\` CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci"
    mariadb --default-character-set=utf8mb4 "$DB" < "$SCHEMA"
    mariadb --default-character-set=utf8mb4 "$DB" < "$SAMPLE"
    echo "start-db.sh: database $DB loaded"
else
    echo "start-db.sh: database $DB already there"
fi
