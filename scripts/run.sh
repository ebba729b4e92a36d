#!/usr/bin/env bash
# Run as root from anywhere on a new Debian machine. It installs what the page needs, builds it, loads
# the database and serves the page at http://127.0.0.1:8080/IP/IPBillEdit.aspx (nginx in front of
# fastcgi-mono-server4), then:
#   run.sh test   loads the tests' data, runs the test project and stops what it started;
#   run.sh demo   loads the demo data and leaves the page running.
set -euo pipefail
mode=${1:?usage: run.sh test|demo}
root=$(cd "$(dirname "$0")/.." && pwd)
run=$root/.run
export DEBIAN_FRONTEND=noninteractive MONO_IOMAP=all
packages=(mono-complete mono-fastcgi-server4 nginx-light postgresql)
dpkg -s "${packages[@]}" >/dev/null 2>&1 || { apt-get update -qq; apt-get install -y -qq "${packages[@]}" >/dev/null; }

"$root/scripts/stop.sh" 2>/dev/null || true
(cd "$root/site" && npm ci --silent --no-audit --no-fund)
dotnet build "$root/src/App.vbproj" -nologo -v:q -o "$root/site/bin"

pg_ctlcluster 15 main start 2>/dev/null || true
su postgres -c "psql -qX -v ON_ERROR_STOP=1" <<'SQL'
DROP DATABASE IF EXISTS ipbilledit WITH (FORCE);
DO $$ BEGIN IF NOT EXISTS (SELECT FROM pg_roles WHERE rolname = 'ipbilledit') THEN CREATE ROLE ipbilledit LOGIN PASSWORD 'ipbilledit'; END IF; END $$;
CREATE DATABASE ipbilledit OWNER ipbilledit;
SQL
data=$root/db/demo.sql; [ "$mode" = test ] && data=$root/tests/data.sql
PGPASSWORD=ipbilledit psql -qX -v ON_ERROR_STOP=1 -h 127.0.0.1 -U ipbilledit ipbilledit -f "$root/db/schema.sql" -f "$data"

mkdir -p "$run" "$root/site/App_Data"
sed "s|@SITE@|$root/site|g; s|@RUN@|$run|g" "$root/scripts/nginx.conf" > "$run/nginx.conf"
nohup fastcgi-mono-server4 /applications=/:"$root/site/" /socket=tcp:127.0.0.1:9001 > "$run/fastcgi.log" 2>&1 &
echo $! > "$run/fastcgi.pid"
nginx -c "$run/nginx.conf"
url=http://127.0.0.1:8080/IP/IPBillEdit.aspx
for _ in $(seq 60); do curl -fs -o /dev/null "$url" && break; sleep 2; done
curl -fs -o /dev/null "$url" || { echo "the page did not start; see $run/fastcgi.log"; exit 1; }

if [ "$mode" = test ]; then
    status=0
    dotnet test "$root/tests/Tests.vbproj" -nologo || status=$?
    "$root/scripts/stop.sh"
    exit $status
fi
echo "The page is running at $url (stop it with scripts/stop.sh)"
