#!/bin/bash
# Builds the site and serves it on http://127.0.0.1:$SCRAMBLE_PORT (default 8080): nginx in front of
# fastcgi-mono-server4, which listens on the next port. Ctrl+C stops both servers, and so does TERM to
# this script's pid (kept in $SCRAMBLE_RUN/start.pid), which is what `./start.sh stop` sends.
# SCRAMBLE_RUN is the folder of the web root, its database and mail, and the logs (default ./run).
set -e
cd "$(dirname "$0")"
PORT=${SCRAMBLE_PORT:-8080}
RUN=$(realpath -m "${SCRAMBLE_RUN:-run}")
SITE=$RUN/site

if [ "$1" = stop ]; then
    kill "$(cat "$RUN/start.pid")"
    exit
fi

for project in src/App.vbproj stubs/SignIn/SignIn.vbproj; do
    dotnet build "$project" -c Release -o "$SITE/bin" --nologo -v quiet
done
mkdir -p "$SITE/App_Data/mail" "$RUN/nginx"
cp -r src/images "$SITE/"
sed "s|{SITE}|$SITE|" src/web.config > "$SITE/web.config"
if [ ! -f "$SITE/App_Data/scramble.db" ]; then
    cat src/schema.sql stubs/SignIn/users.sql | sqlite3 "$SITE/App_Data/scramble.db"
fi

cat > "$RUN/nginx.conf" <<EOF
daemon off;
pid $RUN/nginx.pid;
error_log $RUN/nginx-error.log;
events {}
http {
    access_log $RUN/nginx-access.log;
    client_body_temp_path $RUN/nginx/client;
    fastcgi_temp_path $RUN/nginx/fastcgi;
    proxy_temp_path $RUN/nginx/proxy;
    uwsgi_temp_path $RUN/nginx/uwsgi;
    scgi_temp_path $RUN/nginx/scgi;
    server {
        listen 127.0.0.1:$PORT;
        location / {
            fastcgi_pass 127.0.0.1:$((PORT + 1));
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
        }
    }
}
EOF

fastcgi-mono-server4 /applications=/:"$SITE" /socket=tcp:127.0.0.1:$((PORT + 1)) > "$RUN/fastcgi.log" 2>&1 &
MONO=$!
nginx -p "$RUN" -c "$RUN/nginx.conf" &
NGINX=$!
echo $$ > "$RUN/start.pid"
trap 'kill $NGINX $MONO 2> /dev/null; wait; rm -f "$RUN/start.pid"' EXIT
trap 'exit 0' INT TERM
echo "Serving http://127.0.0.1:$PORT/logins/forms/scramble.aspx (sign in first at http://127.0.0.1:$PORT/logins/forms/login.aspx)"
wait -n
