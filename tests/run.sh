#!/bin/bash
# On a Debian machine, as root: installs what is missing, starts MariaDB, loads the schema into the
# database of My.Settings (falcon, user falcon), builds everything and runs the tests under Xvfb.
# The tests replace that database's rows with tests/data.sql.
set -eo pipefail
cd "$(dirname "$0")/.."

missing=""
for package in mono-complete mariadb-server xvfb xauth; do
    dpkg -s "$package" >/dev/null 2>&1 || missing="$missing $package"
done
if [ -n "$missing" ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $missing >/dev/null
fi

mysqladmin ping >/dev/null 2>&1 || service mariadb start
mysql -e "DROP DATABASE IF EXISTS falcon; CREATE DATABASE falcon CHARACTER SET utf8mb4;
          CREATE USER IF NOT EXISTS 'falcon'@'localhost' IDENTIFIED BY 'falcon';
          GRANT ALL ON falcon.* TO 'falcon'@'localhost';"
mysql falcon < db/schema.sql

dotnet build tests/Tests.vbproj -nologo -v quiet
runner="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
cd tests/bin/Debug/net48
# A MessageBox left open in a Catch would wait forever: the run has a time limit.
timeout 900 xvfb-run -a mono "$runner" Tests.dll | tee /tmp/xunit.log
grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*' /tmp/xunit.log | awk -F'[:,] *' '{ print $2 - $4 - $6 " passed, " $4 + $6 " failed" }'
