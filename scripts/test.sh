#!/usr/bin/env bash
# Installs what the program needs, builds it with its tests and runs them all: under Xvfb (unless
# DISPLAY is set), against the real Firebird server and the stub finance web server.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/StocksLanriDor.Tests
dotnet build stubs/FinanceWebServer
bash scripts/setup.sh tests/StocksLanriDor.Tests/bin/Debug/net48
if [ -z "${DISPLAY:-}" ]; then
    pgrep -f "Xvfb :99" >/dev/null || { Xvfb :99 -screen 0 1600x1000x24 >/dev/null 2>&1 & sleep 2; }
    export DISPLAY=:99
fi
bash scripts/webserver.sh
# Cooperative suspend: Mono's suspend signals otherwise leave EINTR in errno inside the embedded
# Firebird 3.0.11 engine, whose shared-file open then loops on it (a detach hangs the program).
export MONO_IOMAP=all MONO_THREADS_SUSPEND=coop FIREBIRD="$PWD/.firebird" http_proxy=http://127.0.0.1:8931
timeout 2400 dotnet test tests/StocksLanriDor.Tests --no-build --logger "console;verbosity=normal"
