#!/usr/bin/env bash
# Starts MariaDB on 127.0.0.1 when it is not running, makes the station's login (fenta/fenta)
# and loads the schema. With "fresh", the station's databases are dropped first.
set -e
cd "$(dirname "$0")"
if ! mysqladmin ping -uroot --silent >/dev/null 2>&1; then
  printf '[mysqld]\nbind-address = 127.0.0.1\n' > /etc/mysql/mariadb.conf.d/99-station.cnf
  service mariadb start >/dev/null || (mysqld_safe --bind-address=127.0.0.1 >/dev/null 2>&1 &)
  for i in $(seq 30); do mysqladmin ping -uroot --silent >/dev/null 2>&1 && break; sleep 1; done
fi
for h in 127.0.0.1 localhost; do
  mysql -uroot -e "CREATE USER IF NOT EXISTS 'fenta'@'$h' IDENTIFIED BY 'fenta'; GRANT ALL ON *.* TO 'fenta'@'$h';"
done
if [ "$1" = fresh ]; then
  for d in $(grep -ioE 'CREATE DATABASE IF NOT EXISTS `?[a-z0-9_]+' schema.sql | awk '{print $NF}' | tr -d '`'); do
    mysql -uroot -e "DROP DATABASE IF EXISTS \`$d\`"
  done
fi
mysql -uroot < schema.sql
