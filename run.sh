#!/bin/bash
# MT1204: prepares this machine (packages, PostgreSQL, database), builds, then
#   bash run.sh test    runs every test
#   bash run.sh start   starts the program (under xvfb-run where there is no DISPLAY)
set -e
cd "$(dirname "$0")"
SUDO=$([ "$(id -u)" = 0 ] || echo sudo)

need=""
command -v mono >/dev/null || need="$need mono-complete"
command -v xvfb-run >/dev/null || need="$need xvfb xauth"
[ -d /usr/share/fonts/opentype/ipafont-gothic ] || need="$need fonts-ipafont-gothic"
command -v pg_ctlcluster >/dev/null || need="$need postgresql"
if [ -n "$need" ]; then
    $SUDO apt-get update
    DEBIAN_FRONTEND=noninteractive $SUDO apt-get install -y $need
fi

# PostgreSQL on this machine, with the role, database, schema and seed data of INI/MT1204.ini
$SUDO service postgresql start
as_postgres() { if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else sudo -u postgres "$@"; fi; }
for i in $(seq 30); do as_postgres psql -qc "SELECT 1" >/dev/null 2>&1 && break; sleep 1; done
as_postgres psql -tc "SELECT 1 FROM pg_roles WHERE rolname = 'mt1204'" | grep -q 1 ||
    as_postgres psql -qc "CREATE ROLE mt1204 LOGIN PASSWORD 'mt1204'"
as_postgres psql -tc "SELECT 1 FROM pg_database WHERE datname = 'mt1204'" | grep -q 1 ||
    as_postgres createdb -O mt1204 mt1204
export PGPASSWORD=mt1204
psql -h localhost -U mt1204 -d mt1204 -tc "SELECT to_regclass('regmf')" | grep -q regmf ||
    psql -h localhost -U mt1204 -d mt1204 -q -f db/mt1204.sql

export MONO_IOMAP=all
case "$1" in
    test)
        xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" dotnet test tests/MT1204.Tests ;;
    start)
        dotnet build src/MT1204.vbproj
        if [ -n "$DISPLAY" ]; then mono src/bin/Debug/net48/MT1204.exe
        else xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" mono src/bin/Debug/net48/MT1204.exe; fi ;;
    *)
        echo "usage: bash run.sh test|start"; exit 2 ;;
esac
