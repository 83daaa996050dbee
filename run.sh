#!/usr/bin/env bash
# Builds the page and the WsHelpDesk stand-in, starts the stand-in, fastcgi-mono-server4 and nginx on
# 127.0.0.1, then either waits (bash run.sh) or runs the tests against them (bash run.sh test).
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD
web_port=8480
fastcgi_port=8482
service_url=http://127.0.0.1:8481/WsHelpDesk/  # the BaseAddress setting of stubs/WsHelpDesk/App.config
run=$root/.run
mkdir -p "$run"

dotnet build src/App.vbproj -nologo -v:q
dotnet build stubs/WsHelpDesk/WsHelpDesk.vbproj -nologo -v:q

pids=()
stop() {
    [ -f "$run/nginx.pid" ] && kill "$(cat "$run/nginx.pid")" 2>/dev/null || true
    for pid in "${pids[@]}"; do kill "$pid" 2>/dev/null || true; done
}
trap stop EXIT INT TERM

(cd stubs/WsHelpDesk/bin && exec mono WsHelpDesk.exe) >"$run/wshelpdesk.log" 2>&1 &
pids+=($!)
fastcgi-mono-server4 /applications=/:"$root/src/" /socket=tcp:127.0.0.1:$fastcgi_port >"$run/fastcgi.log" 2>&1 &
pids+=($!)
cat >"$run/nginx.conf" <<CONF
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
    access_log off;
    client_body_temp_path $run;
    fastcgi_temp_path $run;
    proxy_temp_path $run;
    server {
        listen 127.0.0.1:$web_port;
        root $root/src;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$fastcgi_port;
        }
    }
}
CONF
nginx -c "$run/nginx.conf" -p "$run"

url=http://127.0.0.1:$web_port
for _ in $(seq 60); do
    curl -s -o /dev/null "${service_url}AppGlobal.svc" &&
        curl -sf -o /dev/null "$url/App_Themes/bank_theme1/bank_theme1.css" && break
    sleep 1
done

if [ "${1:-}" = test ]; then
    FUNDTRANSFER_URL=$url dotnet test tests/FundTransfer.Tests/FundTransfer.Tests.vbproj -nologo
else
    echo "Open $url/SignIn.aspx?UserId=1&ParentLoginId=1 (the sign-in stand-in). Ctrl-C stops."
    wait
fi
