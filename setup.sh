# Sourced by start.sh and test.sh: installs what is missing (Debian packages), then starts
# MariaDB on 127.0.0.1 with the program's schema.
SUDO=$([ "$(id -u)" = 0 ] || echo sudo)
if ! command -v mono >/dev/null || ! command -v Xvfb >/dev/null || ! command -v mariadbd >/dev/null; then
  $SUDO apt-get update -q
  DEBIAN_FRONTEND=noninteractive $SUDO apt-get install -y -q mono-devel libmono-system-windows-forms4.0-cil xvfb mariadb-server
fi
if ! $SUDO mariadb-admin ping --silent >/dev/null 2>&1; then
  $SUDO mkdir -p /run/mysqld && $SUDO chown mysql:mysql /run/mysqld
  [ -d /var/lib/mysql/mysql ] || $SUDO mariadb-install-db --user=mysql >/dev/null
  $SUDO sh -c 'mariadbd --user=mysql --bind-address=127.0.0.1 --port=3306 >/tmp/mariadb.log 2>&1 &'
  for i in $(seq 60); do $SUDO mariadb-admin ping --silent >/dev/null 2>&1 && break; sleep 1; done
fi
$SUDO mariadb -e "CREATE DATABASE IF NOT EXISTS batteriemonitor; CREATE USER IF NOT EXISTS 'bm'@'127.0.0.1' IDENTIFIED BY 'bm'; GRANT ALL ON batteriemonitor.* TO 'bm'@'127.0.0.1';"
$SUDO mariadb batteriemonitor < src/schema.sql
ZUGANG="Server=127.0.0.1; UID=bm; Password=bm; Database=batteriemonitor"
