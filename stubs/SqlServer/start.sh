#!/bin/bash
# Starts easyaccount's database: PostgreSQL (Debian's) in a folder of its own, the database made
# anew from easyaccount/db/schema.sql and seed.sql through the SQL Server replacement's --load,
# then the replacement itself in the background on 127.0.0.1,14330 (the port of its App.config).
# Run again, it stops what it started before and begins afresh.
set -e
here=$(cd "$(dirname "$0")" && pwd)
repo=$(cd "$here/../.." && pwd)
root=$repo/pgdata
# PostgreSQL will not run as root: then it runs as the postgres user, in /tmp if it cannot reach the repo.
if [ "$(id -u)" = 0 ] && ! runuser -u postgres -- test -x "$repo"; then root=/tmp/easyaccount-pgdata; fi
pgbin=/usr/lib/postgresql/15/bin
pgport=54330
port=14330
db=$repo/easyaccount/db

as_pg() { if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi; }

mkdir -p "$root"
mkdir -p /tmp/easyaccount-mail   # app.config's mail pickup folder
[ "$(id -u)" = 0 ] && chown postgres "$root"

# The replacement: the newest build, or a fresh one when there is none or the sources are newer.
exe=$(ls -t "$here"/bin/*/SqlServer.exe 2>/dev/null | head -1)
if [ -z "$exe" ] || [ -n "$(find "$here" -maxdepth 1 -newer "$exe" \( -name '*.vb' -o -name '*.config' -o -name '*.vbproj' \))" ]; then
  dotnet build "$here/SqlServer.vbproj" -nologo -v q > "$root/build.log" 2>&1 || { cat "$root/build.log"; exit 1; }
  exe=$here/bin/Debug/SqlServer.exe
fi

# Stop what an earlier run started.
if [ -f "$root/sqlserver.pid" ]; then
  kill "$(cat "$root/sqlserver.pid")" 2>/dev/null || true
  rm -f "$root/sqlserver.pid"
fi
if [ -f "$root/cluster/postmaster.pid" ]; then
  as_pg "$pgbin/pg_ctl" -D "$root/cluster" -m fast -w stop > /dev/null 2>&1 || true
fi
for i in $(seq 50); do (exec 3<> "/dev/tcp/127.0.0.1/$port") 2> /dev/null || break; sleep 0.1; done

# A new cluster and database.
rm -rf "$root/cluster"
echo easyaccount > "$root/password"
[ "$(id -u)" = 0 ] && chown postgres "$root/password"
as_pg "$pgbin/initdb" -D "$root/cluster" -U easyaccount --pwfile="$root/password" --auth=scram-sha-256 -E UTF8 --locale=C.UTF-8 > "$root/initdb.log" 2>&1
as_pg "$pgbin/pg_ctl" -D "$root/cluster" -o "-p $pgport -k $root/cluster -c listen_addresses=127.0.0.1" -l "$root/postgres.log" -w start > /dev/null
PGPASSWORD=easyaccount "$pgbin/psql" -h 127.0.0.1 -p $pgport -U easyaccount -d postgres -qc 'CREATE DATABASE easyaccount' -c "ALTER DATABASE easyaccount SET datestyle = 'ISO, MDY'"

# The schema and the rows the program needs, each batch through the replacement's rewriter.
scripts=()
for f in "$db/schema.sql" "$db/seed.sql"; do [ -f "$f" ] && scripts+=("$f"); done
mono "$exe" --load "${scripts[@]}"

# The replacement, in the background, and wait until it takes connections.
nohup mono "$exe" --port $port > "$root/sqlserver.log" 2>&1 &
echo $! > "$root/sqlserver.pid"
for i in $(seq 100); do
  if (exec 3<> "/dev/tcp/127.0.0.1/$port") 2> /dev/null; then echo "SQL Server replacement on 127.0.0.1,$port (log: $root/sqlserver.log)"; exit 0; fi
  sleep 0.1
done
echo "the SQL Server replacement did not start; see $root/sqlserver.log" >&2
exit 1
