#!/usr/bin/env bash
# Starts the Simplified Accounting System:  ./run.sh
# Builds it and runs its tests instead:     ./run.sh test
# Either way MariaDB is started where it is not running, and the database, its user and the
# schema (LibDB/schema.sql) are created where absent.
set -euo pipefail
cd "$(dirname "$0")"
sudo=""
[ "$(id -u)" = 0 ] || sudo=sudo
database=accounting
[ "${1:-}" = test ] && database=accounting_test

$sudo mariadb-admin ping >/dev/null 2>&1 || $sudo service mariadb start
$sudo mariadb -e "create database if not exists $database;
    create user if not exists 'accounting'@'localhost' identified by 'accounting';
    grant all on $database.* to 'accounting'@'localhost';"
$sudo mariadb "$database" < LibDB/schema.sql

if [ "${1:-}" = test ]; then
    dotnet build tests/Tests.vbproj
    runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
    xvfb-run -a mono "$runner" tests/bin/Debug/net48/Tests.dll -parallel none
else
    dotnet build src/LibGUI.vbproj
    exec mono src/bin/Debug/net48/LibGUI.exe
fi
