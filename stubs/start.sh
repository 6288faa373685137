#!/usr/bin/env bash
# Stands in for a DotNetNuke host's install and start: builds the module, installs it into the site stubs/site,
# and serves it on 127.0.0.1:$PORT with nginx and fastcgi-mono-server4, beside a loopback SMTP server that
# keeps each message as a file in mail/new. Stays until Ctrl+C, which stops all three.
set -euo pipefail
cd "$(dirname "$0")/.."
PORT=${PORT:-8080} FCGI_PORT=${FCGI_PORT:-9000}
SMTP_PORT=$(grep -o 'port="[0-9]*"' stubs/site/web.config | tr -dc 0-9)
site=$PWD/stubs/site run=$PWD/.run
dotnet build src
mkdir -p "$site/bin" "$site/DesktopModules/ValteLor" mail/tmp mail/new mail/cur "$run"
cp src/bin/Debug/net48/*.dll "$site/bin/"
cp src/*.ascx src/*.dnn "$site/DesktopModules/ValteLor/"
cat > "$run/nginx.conf" <<CONF
daemon off; pid $run/nginx.pid; error_log $run/nginx.log;
events {}
http {
  client_body_temp_path $run; access_log off;
  server {
    listen 127.0.0.1:$PORT;
    location / { root $site; index Default.aspx; include /etc/nginx/fastcgi_params;
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name; fastcgi_param PATH_INFO "";
      fastcgi_pass 127.0.0.1:$FCGI_PORT; }
  }
}
CONF
trap 'kill $(jobs -p) 2>/dev/null' EXIT
trap exit INT TERM
/usr/bin/python3 -m aiosmtpd -n -l "127.0.0.1:$SMTP_PORT" -c aiosmtpd.handlers.Mailbox mail > "$run/smtp.log" 2>&1 &
fastcgi-mono-server4 "/applications=/:$site/" "/socket=tcp:127.0.0.1:$FCGI_PORT" > "$run/fastcgi.log" 2>&1 &
nginx -c "$run/nginx.conf" &
echo "ValteLor is served at http://127.0.0.1:$PORT/Default.aspx?tabid=1 (Ctrl+C stops it)"
wait
