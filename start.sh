#!/usr/bin/env bash
# Installs what the page needs, builds it, creates and fills the database, starts PostgreSQL, the Mono FastCGI
# server and nginx on this machine, and prints the sign-in address. PORT (8080) and FASTCGI_PORT (9000) choose the ports.
set -euo pipefail
cd "$(dirname "$0")"
PORT=${PORT:-8080}
FASTCGI_PORT=${FASTCGI_PORT:-9000}
root=$PWD
run=$root/.run
mkdir -p "$run"

if ! dpkg -s mono-complete mono-fastcgi-server4 nginx postgresql llvm-14 >/dev/null 2>&1; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-complete mono-fastcgi-server4 nginx postgresql llvm-14 >/dev/null
fi

# Client libraries from the npm registry, served at the paths that the page names.
npm ci --no-audit --no-fund --silent
lib=node_modules
web=$root/web
mkdir -p "$web/jqueryui/js" "$web/jqueryui/css/cupertino" "$web/CSS" "$web/images"
cp $lib/jquery/dist/jquery.min.js $lib/jquery-ui/dist/jquery-ui.min.js $lib/datatables/media/js/jquery.dataTables.min.js "$web/jqueryui/js/"
for js in php-date-formatter/js/php-date-formatter.min.js jquery-mousewheel/jquery.mousewheel.min.js \
          jquery-datetimepicker/build/jquery.datetimepicker.min.js; do cat $lib/$js; echo ';'; done >"$web/jqueryui/js/jquery.datetimepicker.js"
sed -n 's|^require("\./\(src/core/.*\.js\)");$|\1|p' $lib/datejs/index.js | (cd $lib/datejs && xargs cat) > "$web/jqueryui/js/date.js"
cp $lib/jquery-ui/dist/themes/cupertino/jquery-ui.min.css "$web/jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
cp -r $lib/jquery-ui/dist/themes/cupertino/images "$web/jqueryui/css/cupertino/"
cp $lib/jquery-datetimepicker/build/jquery.datetimepicker.min.css "$web/CSS/jquery.datetimepicker.css"
cp $lib/datatables/media/css/jquery.dataTables.min.css "$web/CSS/jquery-DT-pagination.css"
cp $lib/datatables/media/images/* "$web/images/"

dotnet build src/App.vbproj -nologo -v q

# Database: the emr role and database, then the schema and sample data anew.
service postgresql start >/dev/null
until su postgres -c "psql -qAtc 'SELECT 1'" >/dev/null 2>&1; do sleep 1; done
su postgres -c "psql -qAtc \"SELECT 1 FROM pg_roles WHERE rolname = 'emr'\"" | grep -q 1 ||
    su postgres -c "psql -qc \"CREATE ROLE emr LOGIN PASSWORD 'emr'\""
su postgres -c "psql -qAtc \"SELECT 1 FROM pg_database WHERE datname = 'emr'\"" | grep -q 1 ||
    su postgres -c "createdb -O emr emr"
PGPASSWORD=emr psql -h 127.0.0.1 -U emr -d emr -q -v ON_ERROR_STOP=1 -f db/emr.sql

# The FastCGI server runs the site; nginx serves the static files and hands the .aspx addresses to it.
for pidfile in "$run/fastcgi.pid" "$run/nginx.pid"; do
    [ -f "$pidfile" ] && kill "$(cat "$pidfile")" 2>/dev/null || true
done
sleep 1
MONO_IOMAP=all nohup fastcgi-mono-server4 /applications=/:"$web" /socket=tcp:127.0.0.1:$FASTCGI_PORT \
    >"$run/fastcgi.log" 2>&1 &
echo $! >"$run/fastcgi.pid"
cat >"$run/nginx.conf" <<CONF
user root;
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
    include /etc/nginx/mime.types;
    access_log off;
    server {
        listen 127.0.0.1:$PORT;
        root $web;
        location ~ \.(aspx|axd)(/|\$) {
            fastcgi_split_path_info ^(.+\.(?:aspx|axd))(/.*)\$;
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO \$fastcgi_path_info;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$FASTCGI_PORT;
        }
    }
}
CONF
nginx -c "$run/nginx.conf"

base=http://127.0.0.1:$PORT
for i in $(seq 1 60); do
    curl -s -o /dev/null -w '%{http_code}' "$base/EMR/PostponeSurgerySchedule.aspx" | grep -q 302 && break
    sleep 2
done
echo "Sign in (stand-in) and open the schedule:"
echo "  $base/Login.aspx?HoCode=HO1&OutletCode=OUT1&UserCode=DR01&ReturnUrl=%2FEMR%2FPostponeSurgerySchedule.aspx%3FModule%3DTH%26FormCode%3DSN01"
