#!/usr/bin/env bash
# Starts MariaDB on 127.0.0.1 when it is not running, makes the station's login (fenta/fenta)
# and loads the schema. With "fresh", the station's databases are dropped first.
set -e
cd "$(dirname "$0")"
if ! mysqladmin ping -uroot --silent 2>/dev/null; then
  printf '[mysqld]\nbind-address = 127.0.0.1\n' > /etc/mysql/mariadb.conf.d/99-station.cnf
  service mariadb start >/dev/null || (mysqld_safe --bind-address=127.0.0.1 >/dev/null 2>&1 &)
  for i in $(seq 30); do mysqladmin ping -uroot --silent 2>/dev/null && break; sleep 1; done
fi
mysql -uroot -e "CREATE USER IF NOT EXISTS 'fenta'@'127.0.0.1' IDENTIFIED BY 'fenta'; GRANT ALL ON *.* TO 'fenta'@'127.0.0.1'; FLUSH PRIVILEGES;"
if [ "$1" = fresh ]; then
  for d in $(grep -ioE 'CREATE DATABASE IF NOT EXISTS `?[a-z0-9_]+' schema.sql | awk '{print $NF}' | tr -d '`'); do
    mysql -uroot -e "DROP DATABASE IF EXISTS \`$d\`"
  done
fi
mysql -uroot < schema.sql
