#!/usr/bin/env bash
# Installs the page's script files (npm) when they are missing, builds the site, creates its
# database from src/App_Data/BloodBank.sql when there is none, and serves it on 127.0.0.1:
# start.sh [PORT] (8080 unless given). Stop it with Ctrl+C.
set -eu
cd "$(dirname "$0")"
[ -d node_modules ] || npm install --no-audit --no-fund
dotnet build src/App.vbproj
[ -f src/App_Data/BloodBank.db ] || sqlite3 src/App_Data/BloodBank.db < src/App_Data/BloodBank.sql
exec tools/serve.sh src "${1:-8080}"
