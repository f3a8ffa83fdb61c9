#!/usr/bin/env bash
# Installs what the program needs, builds it and starts it from its output folder on the current
# DISPLAY.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build src
bash scripts/setup.sh src/bin/Debug/net48
export MONO_IOMAP=all FIREBIRD="$PWD/.firebird"
cd src/bin/Debug/net48
exec mono StocksLanriDor.exe
