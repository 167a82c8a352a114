#!/bin/bash
# Stands in for Microsoft SQL Server: starts MariaDB (own data folder, unix socket only) and the TDS replacement.
#   start.sh            start both if not running (builds the replacement first)
#   start.sh --reload   also drop and recreate the database and load db/schema.sql, procedures.sql, seed.sql
#   start.sh --stop     stop both
# Settings: SQLSERVER_PORT (1433), SQLSERVER_DATABASE (CLIENTE), MARIADB_DIR (/tmp/cliente-mariadb).
set -e
here="$(cd "$(dirname "$0")" && pwd)"
root="$(cd "$here/../.." && pwd)"
dir="${MARIADB_DIR:-/tmp/cliente-mariadb}"
port="${SQLSERVER_PORT:-1433}"
db="${SQLSERVER_DATABASE:-CLIENTE}"
sock="$dir/mysqld.sock"
mode="MSSQL,NO_BACKSLASH_ESCAPES"
mysql=(mariadb --socket="$sock" -uroot)
asroot=(); [ "$(id -u)" = 0 ] && asroot=(--user=root)

listening() { (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null; }

if [ "$1" = "--stop" ]; then
    if [ -f "$dir/sqlserver.pid" ]; then kill "$(cat "$dir/sqlserver.pid")" 2>/dev/null || true; rm -f "$dir/sqlserver.pid"; fi
    mariadb-admin --socket="$sock" -uroot shutdown 2>/dev/null || true
    exit 0
fi

mkdir -p "$dir"
if ! "${mysql[@]}" -e "SELECT 1" >/dev/null 2>&1; then
    if [ ! -d "$dir/data/mysql" ]; then
        mariadb-install-db --datadir="$dir/data" "${asroot[@]}" --auth-root-authentication-method=normal >"$dir/install.log" 2>&1
    fi
    mariadbd --datadir="$dir/data" --socket="$sock" --skip-networking "${asroot[@]}" --lower-case-table-names=1 \
        --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci --pid-file="$dir/mariadbd.pid" \
        --log-error="$dir/mariadbd.err" >/dev/null 2>&1 &
    for _ in $(seq 60); do "${mysql[@]}" -e "SELECT 1" >/dev/null 2>&1 && break; sleep 0.5; done
    "${mysql[@]}" -e "SELECT 1" >/dev/null || { echo "MariaDB did not start, see $dir/mariadbd.err"; exit 1; }
fi

if [ "$1" = "--reload" ] || ! "${mysql[@]}" -e "USE \`$db\`" 2>/dev/null; then
    "${mysql[@]}" -e "DROP DATABASE IF EXISTS \`$db\`; CREATE DATABASE \`$db\` CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci"
    for f in "$root"/db/schema.sql "$root"/db/procedures.sql "$root"/db/seed.sql ; do
        if [ -f "$f" ]; then
            "${mysql[@]}" --init-command="SET sql_mode='$mode'" "$db" <"$f" || { echo "loading $f failed"; exit 1; }
        fi
    done
fi

if ! listening; then
    dotnet build "$here/SqlServer.vbproj" -c Release -o "$dir/bin" >"$dir/build.log" 2>&1 || { cat "$dir/build.log"; exit 1; }
    MARIADB_SOCKET="$sock" MARIADB_USER=root MARIADB_PASSWORD= SQLSERVER_PORT="$port" SQLSERVER_DATABASE="$db" \
        nohup dotnet "$dir/bin/SqlServer.dll" >"$dir/sqlserver.log" 2>&1 &
    echo $! >"$dir/sqlserver.pid"
    for _ in $(seq 60); do listening && break; sleep 0.5; done
    listening || { echo "the SQL Server replacement did not start, see $dir/sqlserver.log"; exit 1; }
fi
echo "SQL Server replacement on 127.0.0.1,$port (database $db, MariaDB socket $sock)"
