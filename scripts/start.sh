#!/bin/bash
# Starts UniFees under Mono: builds it when needed, brings up MariaDB (database `unifees` from schema.sql and
# seed.sql the first time), the stand-in printer, the local server stand-in (SMS gateway, usage log) and,
# where there is no display, Xvfb. Arguments go to the program (the first one is its auto-login "user:password").
set -e
cd "$(dirname "$0")/.."
. scripts/env.sh
scripts/db.sh unifees --keep
EXE=UniFees/src/bin/Debug/net48/UniFees.exe
[ -f "$EXE" ] || dotnet build UniFees.sln >/dev/null
pgrep -f "LocalServer.exe 8765" >/dev/null || (mono stubs/LocalServer/bin/Debug/net48/LocalServer.exe 8765 "$HOME/.local/share/UniFees/requests" </dev/null >/dev/null 2>&1 &)
exec mono "$EXE" "$@"
