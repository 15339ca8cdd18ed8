#!/usr/bin/env bash
# Installs what the build and the tests need, starts the local MariaDB with the program's
# database, builds the program and runs the tests under Mono and Xvfb.
set -eu
cd "$(dirname "$0")/.."
need=""
command -v mono >/dev/null || need="$need mono-complete"
command -v xvfb-run >/dev/null || need="$need xvfb"
command -v mysqld_safe >/dev/null || need="$need mariadb-server"
command -v cupsd >/dev/null || need="$need cups printer-driver-cups-pdf"
if [ -n "$need" ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need >/dev/null
fi
bash scripts/db.sh
# a branch for the copy-to-branches test: a second MariaDB server on its own loopback address, its data
# in a temporary folder, with the test database's schema and the program's user; ended after the tests
branch=$(mktemp -d); chown mysql "$branch"
mariadb-install-db --user=mysql --datadir="$branch/data" --skip-test-db >/dev/null 2>&1
mariadbd --user=mysql --datadir="$branch/data" --bind-address=127.0.0.44 --port=3306 --socket="$branch/s.sock" --pid-file="$branch/p.pid" --skip-log-bin >/dev/null 2>&1 &
trap 'kill $(cat "$branch/p.pid") 2>/dev/null; sleep 2; rm -rf "$branch"' EXIT
for i in $(seq 1 30); do mariadb -S "$branch/s.sock" -e 'select 1' >/dev/null 2>&1 && break; sleep 1; done
mariadb -S "$branch/s.sock" -e "CREATE DATABASE ${GYM_TEST_DB:-D3GYM_TEST} CHARACTER SET utf8mb4;
CREATE USER 'gymdbuser'@'%' IDENTIFIED BY 'CHANGE_ME'; GRANT ALL PRIVILEGES ON *.* TO 'gymdbuser'@'%';"
mariadb -S "$branch/s.sock" "${GYM_TEST_DB:-D3GYM_TEST}" < src/Database/D3GYM_DBASE.sql
export GYM_BRANCH_IP=127.0.0.44
# printing goes through CUPS (a report's preview waits for it): a PDF printer stands for the printer
pgrep -x cupsd >/dev/null || cupsd
for i in $(seq 1 20); do lpstat -r >/dev/null 2>&1 && break; sleep 0.5; done
lpstat -d 2>/dev/null | grep -q PDF || { lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd && lpadmin -d PDF; } 2>/dev/null || true
export MONO_IOMAP=all
# the tests expect the invariant-like C locale (decimal point, month-first dates)
export LANG=C.UTF-8 LC_ALL=C.UTF-8
dotnet restore tests/Gym.Tests/Gym.Tests.vbproj
xvfb-run -a dotnet test tests/Gym.Tests/Gym.Tests.vbproj --no-restore 2>&1 | tee /tmp/gym-test.log
status=${PIPESTATUS[0]}
# the plain summary line: N passed, N failed
sed -n 's/.*Failed: *\([0-9]*\), Passed: *\([0-9]*\).*/\2 passed, \1 failed/p' /tmp/gym-test.log | tail -1
exit "$status"
