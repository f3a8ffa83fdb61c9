#!/usr/bin/env bash
# Starts the stub finance web server (stubs/FinanceWebServer, built beforehand) on port 8931 unless
# it runs already; the program reaches it with http_proxy=http://127.0.0.1:8931.
set -euo pipefail
cd "$(dirname "$0")/.."
if ! pgrep -f FinanceWebServer.exe >/dev/null; then
    nohup mono stubs/FinanceWebServer/bin/Debug/net48/FinanceWebServer.exe 8931 >/dev/null 2>&1 &
    for _ in $(seq 30); do (exec 3<>/dev/tcp/127.0.0.1/8931) 2>/dev/null && break; sleep 1; done
fi
