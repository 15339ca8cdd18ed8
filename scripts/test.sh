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
