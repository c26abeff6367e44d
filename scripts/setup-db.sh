#!/usr/bin/env bash
# Installs MariaDB (Debian's package) if missing, gives it the server settings the program needs,
# starts it (no systemd needed), creates the program's login and (re)creates the database from
# 001_datos/src/syverex.sql.
# Usage: scripts/setup-db.sh [database]     (default: syverex). Runs again: the database is dropped
# and loaded anew from the seed each time. Needs root.
set -euo pipefail
cd "$(dirname "$0")/.."
export DEBIAN_FRONTEND=noninteractive
BD="${1:-syverex}"
USUARIO=syverex
CLAVE=syverex
DATADIR=/var/lib/mysql
MARCA="$DATADIR/.syverex-lctn1"

if ! command -v mariadbd >/dev/null 2>&1; then
    apt-get update -qq
    apt-get install -y -qq mariadb-server mariadb-client >/dev/null
fi

# Server settings (DESIGN.md): the 6.9 driver needs the old collation ids and utf8mb3 names; the
# given SQL mixes the case of table names and uses [bracketed] names.
cat > /etc/mysql/mariadb.conf.d/90-syverex.cnf <<'CNF'
[mysqld]
old_mode = UTF8_IS_UTF8MB3,NO_NULL_COLLATION_IDS
lower_case_table_names = 1
character-set-server = utf8mb4
collation-server = utf8mb4_general_ci
sql_mode = MSSQL,STRICT_TRANS_TABLES,ERROR_FOR_DIVISION_BY_ZERO,NO_ENGINE_SUBSTITUTION
bind-address = 127.0.0.1
port = 3306
log_error = /var/log/mysql/error.log
CNF

responde() { mariadb-admin --protocol=socket -uroot ping >/dev/null 2>&1; }

# A settings change (and lower_case_table_names above all) needs a restart.
if responde; then
    if [ "$(mariadb -uroot -N -e 'SELECT @@lower_case_table_names, @@old_mode' 2>/dev/null)" != "$(printf '1\tUTF8_IS_UTF8MB3,NO_NULL_COLLATION_IDS')" ]; then
        mariadb-admin -uroot shutdown
        for i in $(seq 60); do responde || break; sleep 1; done
    fi
fi

if ! responde; then
    # lower_case_table_names can only be set on a new data directory.
    if [ ! -f "$MARCA" ]; then
        rm -rf "${DATADIR:?}"/* "$DATADIR"/.[!.]* 2>/dev/null || true
        mkdir -p "$DATADIR"
        chown mysql:mysql "$DATADIR"
        mariadb-install-db --user=mysql --datadir="$DATADIR" --auth-root-authentication-method=socket >/dev/null 2>&1
        touch "$MARCA"
    fi
    mkdir -p /run/mysqld /var/log/mysql
    chown mysql:mysql /run/mysqld /var/log/mysql
    setsid nohup mariadbd --user=mysql >/dev/null 2>&1 < /dev/null &
    for i in $(seq 60); do responde && break; sleep 1; done
    responde || { echo "MariaDB no arranca; ver /var/log/mysql/error.log" >&2; exit 1; }
fi

mariadb -uroot <<SQL
CREATE USER IF NOT EXISTS '$USUARIO'@'localhost' IDENTIFIED BY '$CLAVE';
CREATE USER IF NOT EXISTS '$USUARIO'@'127.0.0.1' IDENTIFIED BY '$CLAVE';
GRANT ALL PRIVILEGES ON *.* TO '$USUARIO'@'localhost';
GRANT ALL PRIVILEGES ON *.* TO '$USUARIO'@'127.0.0.1';
DROP DATABASE IF EXISTS \`$BD\`;
CREATE DATABASE \`$BD\` CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
SQL
mariadb -uroot --default-character-set=utf8mb4 "$BD" < 001_datos/src/syverex.sql
echo "Base de datos $BD lista (usuario $USUARIO en 127.0.0.1:3306)"
