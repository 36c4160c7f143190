#!/usr/bin/env bash
# Serves the web parts on http://127.0.0.1:${HT4_WEB_PORT:-8080} through nginx and Debian's
# fastcgi-mono-server4 (one FastCGI server hosting every application):
#   /HiTrack_4/HiTrack_4_Web_PL/  007 web application
#   /HiTrack_4/WebServices/       009 web services (WSMerger, ...)
#   /ExceptionReporterWS/         001 crash report service
# Build first (bash .ci/test or dotnet build HiTrack4.sln). Stop with: scripts/start-web.sh stop
# (HT4_WEB_RUN sets the folder of its pid, socket and logs, /tmp/HiTrack4-web unless set).
set -u
root=$(cd "$(dirname "$0")/.." && pwd)
port=${HT4_WEB_PORT:-8080}
run=${HT4_WEB_RUN:-/tmp/HiTrack4-web}
if [ "${1:-}" = stop ]; then
  [ -f $run/nginx.pid ] && kill "$(cat $run/nginx.pid)" 2>/dev/null
  pkill -f "fastcgi-mono-server4.*$run" 2>/dev/null
  exit 0
fi
mkdir -p $run /tmp/HiTrack4/TmpReports /tmp/HiTrack4/AudiogramImagesTmp /tmp/HiTrack4/AudiogramImagesArchive /tmp/HiTrack4/MergeLogs/MergeTemp
apps="/ExceptionReporterWS:$root/001_ExceptionReporterWS/src"
[ -f "$root/007_HiTrack4/src/bin/HiTrack_4_Web_PL.dll" ] && apps="$apps,/HiTrack_4/HiTrack_4_Web_PL:$root/007_HiTrack4/src"
[ -f "$root/009_HiTrack4/src/bin/HiTrack_4_WebServices.dll" ] && apps="$apps,/HiTrack_4/WebServices:$root/009_HiTrack4/src"
cat > $run/nginx.conf <<CONF
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
  include /etc/nginx/mime.types;
  access_log $run/nginx-access.log;
  client_max_body_size 100m;
  client_body_temp_path $run/body;
  fastcgi_temp_path $run/fastcgi;
  proxy_temp_path $run/proxy;
  uwsgi_temp_path $run/uwsgi;
  scgi_temp_path $run/scgi;
  server {
    listen 127.0.0.1:$port;
    # files the web application writes for the browser (reports, merge logs, audiograms; 007's Web.config)
    location /HiTrack4Files/ {
      alias /tmp/HiTrack4/;
    }
    location / {
      fastcgi_pass unix:$run/fastcgi.sock;
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
      fastcgi_read_timeout 1800;
    }
  }
}
CONF
pkill -f "fastcgi-mono-server4.*$run" 2>/dev/null
[ -f $run/nginx.pid ] && kill "$(cat $run/nginx.pid)" 2>/dev/null && sleep 1
rm -f $run/fastcgi.sock
MONO_IOMAP=all nohup fastcgi-mono-server4 /applications="$apps" /socket=unix:$run/fastcgi.sock /logfile=$run/fastcgi.log /loglevels=Standard > $run/fastcgi.out 2>&1 &
for i in $(seq 1 50); do [ -S $run/fastcgi.sock ] && break; sleep 0.2; done
# the server sets the socket's mode just after making it, so nginx (www-data) may be locked out at first
for i in $(seq 1 10); do chmod 777 $run/fastcgi.sock 2>/dev/null; sleep 0.2; done
nginx -c $run/nginx.conf || exit 1
echo "web parts on http://127.0.0.1:$port/"
