#!/usr/bin/env bash
# Starts MariaDB on 127.0.0.1 and loads src/schema.sql into the program's database `restaurant` (kept if it
# exists: the schema only adds what is missing) and into the tests' database `restaurant_test` (made anew).
# Table names are case-insensitive (lower_case_table_names=1), as the program's SQL spells some tables two ways.
set -e
here=$(cd "$(dirname "$0")/.." && pwd)
cat > /etc/mysql/mariadb.conf.d/60-restaurant.cnf <<'CNF'
[mysqld]
bind-address = 127.0.0.1
lower_case_table_names = 1
CNF
service mariadb restart >/dev/null 2>&1 || service mariadb start
for i in $(seq 1 30); do mariadb -e "select 1" >/dev/null 2>&1 && break; sleep 1; done
mariadb -e "DROP DATABASE IF EXISTS restaurant_test; CREATE DATABASE restaurant_test CHARACTER SET utf8mb4;
  CREATE DATABASE IF NOT EXISTS restaurant CHARACTER SET utf8mb4;"
for db in restaurant restaurant_test; do mariadb "$db" < "$here/src/schema.sql"; done
mariadb -e "CREATE USER IF NOT EXISTS 'restaurant'@'127.0.0.1' IDENTIFIED BY 'restaurant';
  CREATE USER IF NOT EXISTS 'restaurant'@'localhost' IDENTIFIED BY 'restaurant';
  GRANT ALL ON restaurant.* TO 'restaurant'@'127.0.0.1'; GRANT ALL ON restaurant_test.* TO 'restaurant'@'127.0.0.1';
  GRANT ALL ON restaurant.* TO 'restaurant'@'localhost'; GRANT ALL ON restaurant_test.* TO 'restaurant'@'localhost';
  GRANT RELOAD, PROCESS, LOCK TABLES ON *.* TO 'restaurant'@'127.0.0.1'; FLUSH PRIVILEGES;"
# The scales' ticket database (stand-in, stubs/casreport).
mariadb < "$here/stubs/casreport/casreport.sql"
