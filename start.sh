#!/usr/bin/env bash
# Builds the site, creates its database from src/App_Data/BloodBank.sql when there is none, and
# serves it on 127.0.0.1: start.sh [PORT] (8080 unless given). Stop it with Ctrl+C.
set -eu
cd "$(dirname "$0")"
dotnet build src/App.vbproj
[ -f src/App_Data/BloodBank.db ] || sqlite3 src/App_Data/BloodBank.db < src/App_Data/BloodBank.sql
exec tools/serve.sh src "${1:-8080}"
