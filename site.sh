#!/usr/bin/env bash
# Builds and hosts the Procedure Marking page: PostgreSQL, fastcgi-mono-server4 behind nginx on 127.0.0.1.
#   ./site.sh test    install what is missing, build, start on a test port, run the tests, stop what it started
#   ./site.sh start   build and start the site on http://127.0.0.1:8080/, left running
#   ./site.sh stop    stop the site started by 'start'
set -euo pipefail
cd "$(dirname "$0")"
root=$(pwd)

install_missing() {
  local missing=()
  for package in mono-complete mono-fastcgi-server4 nginx postgresql; do
    dpkg -s "$package" >/dev/null 2>&1 || missing+=("$package")
  done
  if [ ${#missing[@]} -gt 0 ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y "${missing[@]}"
  fi
}

start_database() {
  local cluster
  cluster=$(pg_lsclusters --no-header | head -n 1)
  pg_ctlcluster "$(echo "$cluster" | awk '{print $1}')" "$(echo "$cluster" | awk '{print $2}')" start 2>/dev/null || true
  local sql="runuser -u postgres -- psql -v ON_ERROR_STOP=1 -qtA"
  $sql -c "SELECT 1 FROM pg_roles WHERE rolname = 'procedure_marking'" | grep -q 1 ||
    $sql -c "CREATE ROLE procedure_marking LOGIN PASSWORD 'procedure_marking'"
  $sql -c "SELECT 1 FROM pg_database WHERE datname = 'procedure_marking'" | grep -q 1 ||
    $sql -c "CREATE DATABASE procedure_marking OWNER procedure_marking"
  PGPASSWORD=procedure_marking PGOPTIONS=--client-min-messages=warning psql -h 127.0.0.1 -U procedure_marking -d procedure_marking -v ON_ERROR_STOP=1 -q -f src/Domain/schema.sql
}

# start_site PORT: nginx on PORT passes every request to fastcgi-mono-server4 on PORT+1000.
start_site() {
  local port=$1 run=/tmp/procedure-marking-$1
  stop_site "$port"
  mkdir -p "$run"
  cat > "$run/nginx.conf" <<EOF
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
  access_log off;
  client_body_temp_path $run;
  fastcgi_temp_path $run;
  server {
    listen 127.0.0.1:$port;
    location / {
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME $root/src\$fastcgi_script_name;
      fastcgi_pass 127.0.0.1:$((port + 1000));
    }
  }
}
EOF
  nginx -c "$run/nginx.conf"
  setsid fastcgi-mono-server4 /applications=/:"$root/src/" /socket=tcp:127.0.0.1:$((port + 1000)) \
    > "$run/mono.log" 2>&1 < /dev/null &
  echo $! > "$run/mono.pid"
  for _ in $(seq 60); do
    curl -sf -o /dev/null "http://127.0.0.1:$port/SignIn.aspx" && return 0
    sleep 1
  done
  echo "the site did not start; see $run/mono.log" >&2
  return 1
}

stop_site() {
  local run=/tmp/procedure-marking-$1
  [ -f "$run/nginx.pid" ] && kill "$(cat "$run/nginx.pid")" 2>/dev/null || true
  [ -f "$run/mono.pid" ] && kill -- -"$(cat "$run/mono.pid")" 2>/dev/null || true
  rm -f "$run/nginx.pid" "$run/mono.pid"
}

case "${1:-}" in
  test)
    install_missing
    dotnet build tests/Tests.vbproj -nologo -v:q
    start_database
    start_site 8081
    trap 'stop_site 8081' EXIT
    runner=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
    status=0
    SITE_URL=http://127.0.0.1:8081/ mono "$runner" tests/bin/Tests.dll | tee /tmp/procedure-marking-8081/tests.log || status=$?
    awk '/Total:/ { gsub(",", ""); print $3 - $5 - $7 - $9 " passed, " $5 + $7 " failed, " $9 " skipped" }' /tmp/procedure-marking-8081/tests.log
    exit $status
    ;;
  start)
    install_missing
    dotnet build src/App.vbproj -nologo -v:q
    start_database
    start_site 8080
    echo "Sign in (stand-in): http://127.0.0.1:8080/SignIn.aspx?UserName=Nurse&UserCode=N01&ReturnUrl=/NS/ProcedureMarking.aspx%3FIpNo%3DIP0001"
    echo "Page:               http://127.0.0.1:8080/NS/ProcedureMarking.aspx?IpNo=IP0001"
    ;;
  stop)
    stop_site 8080
    ;;
  *)
    echo "usage: $0 test|start|stop" >&2
    exit 2
    ;;
esac
