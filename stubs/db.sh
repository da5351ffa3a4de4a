#!/usr/bin/env bash
# Starts the MariaDB stand-in for the SQL Server that Taltalia was written against, on 127.0.0.1
# port 3317 (App.config's constr and constr1). A new data folder (.db, which git ignores, or
# TALTALIA_DB_DIR) gets db/schema.sql and stubs/db/sample.sql. The server is left running; starting
# it twice is harmless.
set -e
top=$(cd "$(dirname "$0")/.." && pwd)
data=${TALTALIA_DB_DIR:-$top/.db}
sock=$data/mysqld.sock
sql="mariadb --no-defaults -S $sock -uroot"
if mariadb-admin --no-defaults -S "$sock" -uroot ping >/dev/null 2>&1; then
  exit 0
fi
new=0
if [ ! -d "$data/mysql" ]; then
  mkdir -p "$data"
  mariadb-install-db --no-defaults --datadir="$data" --auth-root-authentication-method=normal >"$data/install.log" 2>&1
  new=1
fi
mariadbd --no-defaults --datadir="$data" --socket="$sock" --port=3317 --bind-address=127.0.0.1 --user=root \
  --sql-mode=MSSQL >"$data/server.log" 2>&1 &
for i in $(seq 60); do
  mariadb-admin --no-defaults -S "$sock" -uroot ping >/dev/null 2>&1 && break
  sleep 0.5
done
if [ $new = 1 ]; then
  $sql < "$top/db/schema.sql"
  $sql < "$top/stubs/db/sample.sql"
fi
