#!/usr/bin/env bash
# Builds everything, resets the database to its seed, starts the web app (start-web.sh) and runs
# all tests: the game server's over UDP, the web app's over HTTP and through its managers.
set -eu
cd "$(dirname "$0")/.."
dotnet build QuateRa.slnx -nologo -v q
bash scripts/db.sh --reset
bash scripts/start-web.sh
dotnet test QuateRa.slnx --no-build
