#!/usr/bin/env bash
# Creates the database and the user that src/PelmeRa.ini names, then loads the schema and the start rows.
set -euo pipefail
cd "$(dirname "$0")"
mysql -uroot -e "CREATE DATABASE IF NOT EXISTS pelmera;
CREATE USER IF NOT EXISTS 'pelmera'@'127.0.0.1' IDENTIFIED BY 'pelmera';
CREATE USER IF NOT EXISTS 'pelmera'@'localhost' IDENTIFIED BY 'pelmera';
GRANT ALL ON pelmera.* TO 'pelmera'@'127.0.0.1';
GRANT ALL ON pelmera.* TO 'pelmera'@'localhost';"
mysql -uroot pelmera < schema.sql
mysql -uroot pelmera < seed.sql
