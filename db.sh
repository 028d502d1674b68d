#!/bin/bash
# Starts calbeLor's own MariaDB on 127.0.0.1:3307 (or $CALBELOR_DB_PORT; data in $CALBELOR_DB_DIR, default /tmp/calbelor-db),
# loads src/Schema.sql and makes the user calbelor/calbelor that the tests and the start use;
# "./db.sh sample" also loads the sample rows the README's start commands show (stubs/Host/sample.sql).
set -e
root=$(cd "$(dirname "$0")" && pwd)
data=${CALBELOR_DB_DIR:-/tmp/calbelor-db}
sock=$data/mysqld.sock
port=${CALBELOR_DB_PORT:-3307}
if ! mariadb-admin --socket="$sock" -uroot ping >/dev/null 2>&1; then
  if [ ! -d "$data/mysql" ]; then
    mkdir -p "$data"
    mariadb-install-db --no-defaults --datadir="$data" --user=root --auth-root-authentication-method=socket >/dev/null
  fi
  nohup mariadbd --no-defaults --datadir="$data" --socket="$sock" --port=$port --bind-address=127.0.0.1 \
    --user=root --pid-file="$data/mysqld.pid" --character-set-server=utf8mb4 >"$data/mysqld.log" 2>&1 &
  for i in $(seq 60); do mariadb-admin --socket="$sock" -uroot ping >/dev/null 2>&1 && break; sleep 1; done
fi
mariadb --socket="$sock" -uroot < "$root/src/Schema.sql"
mariadb --socket="$sock" -uroot -e "CREATE USER IF NOT EXISTS 'calbelor'@'127.0.0.1' IDENTIFIED BY 'calbelor';
  GRANT ALL ON *.* TO 'calbelor'@'127.0.0.1'; FLUSH PRIVILEGES;"
if [ "$1" = sample ]; then mariadb --socket="$sock" -uroot < "$root/stubs/Host/sample.sql"; fi
echo "MariaDB ready on 127.0.0.1:$port"
