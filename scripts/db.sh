#!/usr/bin/env bash
# Starts the local MariaDB when it is not answering, creates the program's database (D3GYM_DBASE)
# and user (gymdbuser, as ModMain.vb names them) and loads the schema (version 37, settings rows
# and the ADMIN user) when the database has no fijos table yet.
set -eu
cd "$(dirname "$0")/.."
if ! mariadb -e 'select 1' >/dev/null 2>&1; then
  (mysqld_safe --user=mysql >/dev/null 2>&1 &)
  for i in $(seq 1 60); do mariadb -e 'select 1' >/dev/null 2>&1 && break; sleep 1; done
fi
mariadb -e "CREATE DATABASE IF NOT EXISTS D3GYM_DBASE CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS 'gymdbuser'@'localhost' IDENTIFIED BY 'CHANGE_ME';
GRANT ALL PRIVILEGES ON *.* TO 'gymdbuser'@'localhost' WITH GRANT OPTION;
FLUSH PRIVILEGES;"
if [ "$(mariadb -N -e "select count(*) from information_schema.tables where table_schema='D3GYM_DBASE' and table_name='fijos'")" = 0 ]; then
  mariadb D3GYM_DBASE < src/Database/D3GYM_DBASE.sql
fi
# The backup runs mysqldump.exe/mysql.exe from PATH3 as root with Module1.vb's password: links to
# the MariaDB client, and root let in with that password as well as through its socket.
mkdir -p /usr/local/lib/gym-mysql
ln -sf /usr/bin/mariadb-dump /usr/local/lib/gym-mysql/mysqldump.exe
ln -sf /usr/bin/mariadb /usr/local/lib/gym-mysql/mysql.exe
mariadb -e "ALTER USER 'root'@'localhost' IDENTIFIED VIA unix_socket OR mysql_native_password USING PASSWORD('<ROOT_PASSWORD>')"
