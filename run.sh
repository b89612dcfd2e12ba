#!/usr/bin/env bash
# Starts the SQL Server stand-in and the program under Mono: on $DISPLAY, else under Xvfb.
# The databases are kept in $CALVADEX_DATA (default ~/.calvaDex/data).
set -euo pipefail
cd "$(dirname "$0")"
dotnet build stubs/SqlServer/SqlServer.vbproj
dotnet build src/calvaDex.vbproj
data="${CALVADEX_DATA:-$HOME/.calvaDex/data}"
mkdir -p "$data"
log="$(mktemp)"
dotnet stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll --data "$data" > "$log" &
server=$!
trap 'kill $server' EXIT
until grep -q listening "$log"; do kill -0 $server; sleep 0.2; done
export LANG=en_AU.UTF-8 MONO_IOMAP=all NTLM_USER_FILE="$PWD/stubs/SqlServer/ntlm_user"
cd src/bin/Debug/net48
if [ -n "${DISPLAY:-}" ]; then mono calvaDex.exe; else xvfb-run -a mono calvaDex.exe; fi
