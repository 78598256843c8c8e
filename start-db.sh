#!/bin/bash
# Starts the local MariaDB where it is not running, then loads the program's database, the dordezo
# stand-in and the user that the tests' and the example's configuration files connect as.
set -e
cd "$(dirname "$0")"
mariadb-admin ping >/dev/null 2>&1 || service mariadb start >/dev/null
mariadb < 002_DataAccessLayer/Database.sql
mariadb < stubs/dordezo.sql
mariadb -e "CREATE USER IF NOT EXISTS 'erp'@'localhost' IDENTIFIED BY 'erp';
	GRANT ALL ON TELDAREXAdmin.* TO 'erp'@'localhost'; GRANT ALL ON dordezo.* TO 'erp'@'localhost';"
