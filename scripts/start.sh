#!/usr/bin/env bash
# Installs what the program needs, builds it and starts it from its output folder on the current
# DISPLAY, with the stub finance web server as its web proxy.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build src
dotnet build stubs/FinanceWebServer
bash scripts/setup.sh src/bin/Debug/net48
bash scripts/webserver.sh
# Cooperative suspend: Mono's suspend signals otherwise leave EINTR in errno inside the embedded
# Firebird 3.0.11 engine, whose shared-file open then loops on it (a detach hangs the program).
export MONO_IOMAP=all MONO_THREADS_SUSPEND=coop FIREBIRD="$PWD/.firebird" http_proxy=http://127.0.0.1:8931
cd src/bin/Debug/net48
exec mono StocksLanriDor.exe
