#!/bin/bash
# Stand-in for SQL Server: starts MariaDB (its own data folder), then the TDS stand-in that hands
# every statement to it, and creates HiTrack_4 / HT4Merge from Database/ when they are absent.
# Env: MARIADB_DATA (default /tmp/sqlserver-standin), MARIADB_PORT (3306), TDS_PORT (1433),
#      SQL_LOGIN / SQL_PASSWORD (sa / HiTrack4): the SQL login made into a MariaDB account.
set -u
HERE="$(cd "$(dirname "$0")" && pwd)"
ROOT="$(cd "$HERE/../.." && pwd)"
DATA="${MARIADB_DATA:-/tmp/sqlserver-standin}"
MPORT="${MARIADB_PORT:-3306}"
TPORT="${TDS_PORT:-1433}"
LOGIN="${SQL_LOGIN:-sa}"
PASSWORD="${SQL_PASSWORD:-HiTrack4}"
SOCK="$DATA/mariadb.sock"
OPTS=(--no-defaults --user=root --datadir="$DATA/db" --socket="$SOCK" --port="$MPORT" --bind-address=127.0.0.1
      --lower-case-table-names=1 --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci
      --tmpdir="$DATA/tmp" --skip-name-resolve --log-bin-trust-function-creators=1 --max-allowed-packet=256M)
SQL() { mariadb --no-defaults --socket="$SOCK" -uroot "$@"; }
up() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }

mkdir -p "$DATA/tmp"
if [ ! -d "$DATA/db/mysql" ]; then
  mariadb-install-db --no-defaults --user=root --datadir="$DATA/db" --lower-case-table-names=1 \
    --auth-root-authentication-method=socket >"$DATA/install.log" 2>&1 || { cat "$DATA/install.log"; exit 1; }
fi
if ! SQL -e "select 1" >/dev/null 2>&1; then
  nohup mariadbd "${OPTS[@]}" >"$DATA/mariadb.log" 2>&1 &
  for i in $(seq 60); do SQL -e "select 1" >/dev/null 2>&1 && break; sleep 0.5; done
  SQL -e "select 1" >/dev/null || { tail -20 "$DATA/mariadb.log"; exit 1; }
fi

# the SQL login is a MariaDB account; 'master' gives the tools their USE MASTER
SQL -e "CREATE USER IF NOT EXISTS '$LOGIN'@'%' IDENTIFIED BY '$PASSWORD';
        ALTER USER '$LOGIN'@'%' IDENTIFIED BY '$PASSWORD';
        GRANT ALL PRIVILEGES ON *.* TO '$LOGIN'@'%' WITH GRANT OPTION;
        DELETE FROM mysql.global_priv WHERE User = ''; CREATE DATABASE IF NOT EXISTS master; FLUSH PRIVILEGES;" || exit 1
sed "s|@@datadir|'$DATA/db/'|g" "$HERE/master.sql" | SQL master || exit 1

status=0
for db in HiTrack_4 HT4Merge; do
  [ -n "$(SQL -N -e "SHOW DATABASES LIKE '$db'")" ] && continue
  [ -d "$ROOT/Database/$db" ] || { echo "start.sh: no $ROOT/Database/$db" >&2; continue; }
  SQL -e "CREATE DATABASE \`$db\`"
  for f in $(ls "$ROOT/Database/$db"/*.sql 2>/dev/null | LC_ALL=C sort); do
    if ! SQL "$db" <"$f"; then
      echo "start.sh: loading $f failed; $db dropped" >&2
      SQL -e "DROP DATABASE \`$db\`"; status=1; break
    fi
  done
done

if ! up "$TPORT"; then
  DLL="$HERE/bin/SqlServer.dll"
  dotnet build "$HERE/SqlServer.csproj" -nologo -v q >"$DATA/build.log" 2>&1 || [ -f "$DLL" ] || { cat "$DATA/build.log"; exit 1; }
  TDS_PORT="$TPORT" MARIADB_PORT="$MPORT" nohup dotnet "$DLL" >"$DATA/standin.log" 2>&1 &
  for i in $(seq 60); do up "$TPORT" && break; sleep 0.5; done
  up "$TPORT" || { cat "$DATA/standin.log"; exit 1; }
fi
echo "SQL Server stand-in on 127.0.0.1,$TPORT (login $LOGIN), MariaDB on 127.0.0.1:$MPORT, data in $DATA"
exit $status
