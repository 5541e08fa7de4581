#!/usr/bin/env bash
# Builds every part (All.sln) and runs every test suite under Mono, starting what the tests need:
# MariaDB on 127.0.0.1:3306 (user wtest/wtest) and the SOAP stand-in (stubs/SoapStandIn) on 127.0.0.1:8731.
set -uo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all

dotnet build All.sln -nologo -v q || { echo "build failed"; exit 1; }

# MariaDB: start it unless it already answers, then make the test user.
if ! mysqladmin ping >/dev/null 2>&1; then
  mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld
  (mysqld_safe --user=mysql --bind-address=127.0.0.1 >/dev/null 2>&1 &)
  for i in $(seq 1 60); do mysqladmin ping >/dev/null 2>&1 && break; sleep 1; done
fi
mysql -uroot <<'SQL'
CREATE USER IF NOT EXISTS 'wtest'@'localhost' IDENTIFIED BY 'wtest';
CREATE USER IF NOT EXISTS 'wtest'@'127.0.0.1' IDENTIFIED BY 'wtest';
GRANT ALL PRIVILEGES ON *.* TO 'wtest'@'localhost' WITH GRANT OPTION;
GRANT ALL PRIVILEGES ON *.* TO 'wtest'@'127.0.0.1' WITH GRANT OPTION;
FLUSH PRIVILEGES;
SQL

# SOAP stand-in for the vendor's web service (always refuses licence questions).
STANDIN=stubs/SoapStandIn/bin/Debug/net48/SoapStandIn.exe
if [ -f "$STANDIN" ]; then
  mono "$STANDIN" </dev/null >/tmp/soapstandin.log 2>&1 &
  SOAP_PID=$!
  trap 'kill $SOAP_PID 2>/dev/null' EXIT
  for i in $(seq 1 30); do (echo > /dev/tcp/127.0.0.1/8731) 2>/dev/null && break; sleep 1; done
fi

XUNIT="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
passed=0; failed=0; rc=0
for dll in tests/*/bin/Debug/net48/*.Tests.dll; do
  echo "== $dll"
  out=$(cd "$(dirname "$dll")" && xvfb-run -a mono "$XUNIT" "$(basename "$dll")" -noshadow 2>&1) || rc=1
  echo "$out" | tail -n 40
  t=$(echo "$out" | grep -oE 'Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+' | tail -1)
  [ -z "$t" ] && { rc=1; continue; }
  n=($(echo "$t" | grep -oE '[0-9]+'))
  passed=$((passed + n[0] - n[1] - n[2] - n[3])); failed=$((failed + n[1] + n[2]))
done
echo "$passed passed, $failed failed"
[ $failed -eq 0 ] || rc=1
exit $rc
