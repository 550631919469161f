#!/usr/bin/env bash
# Installs what the library needs on this machine (Debian) and starts MariaDB with the database CDN
# and its user jk (password jk), which the tests and the example reach through ODBC. Sourced by the
# scripts that run the library.
set -euo pipefail
pakiety="mono-devel libmono-system-windows-forms4.0-cil xvfb xauth fonts-urw-base35 mariadb-server unixodbc
  odbc-mariadb"
if ! dpkg -s $pakiety >/dev/null 2>&1; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y $pakiety
fi
mariadb-admin ping >/dev/null 2>&1 || service mariadb start
mariadb -e "CREATE DATABASE IF NOT EXISTS CDN;
  CREATE USER IF NOT EXISTS 'jk'@'localhost' IDENTIFIED BY 'jk';
  GRANT ALL ON CDN.* TO 'jk'@'localhost';"
export FONTCONFIG_FILE="$PWD/scripts/fonts.conf"
