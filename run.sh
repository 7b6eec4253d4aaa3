#!/bin/bash
# Installs what is missing from Debian's packages, starts PostgreSQL, creates the databases "employees" (the
# program's) and "employees_test" (the tests') from src/Employees.sql, builds, then runs the tests under Xvfb
# ("./run.sh test") or starts the program ("./run.sh").
set -e
cd "$(dirname "$0")"
missing=$(for p in mono-complete xvfb xauth postgresql; do dpkg -s $p >/dev/null 2>&1 || echo $p; done)
if [ -n "$missing" ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y $missing
fi
service postgresql start
as_postgres() { runuser -u postgres -- psql -v ON_ERROR_STOP=1 -qtA "$@"; }
[ -n "$(as_postgres -c "SELECT 1 FROM pg_roles WHERE rolname = 'employees'")" ] ||
    as_postgres -c "CREATE ROLE employees LOGIN PASSWORD 'employees'"
for db in employees employees_test; do
    [ -n "$(as_postgres -c "SELECT 1 FROM pg_database WHERE datname = '$db'")" ] ||
        as_postgres -c "CREATE DATABASE $db OWNER employees"
    PGPASSWORD=employees PGOPTIONS=--client-min-messages=warning psql -h localhost -U employees -d $db -v ON_ERROR_STOP=1 -q -f src/Employees.sql
done
if [ "$1" = test ]; then
    exec xvfb-run -a dotnet test tests
fi
dotnet build src
exec mono src/bin/Debug/net48/usandoDataRepeater.exe
