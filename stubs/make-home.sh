#!/bin/bash
# Prepares a home folder for the stand-in libraries (see README): the main code's INI, message
# catalogue, help and schema, the stand-ins' catalogues and demo rows, in one SQLite database.
set -euo pipefail
home="$1"
repo="$(cd "$(dirname "$0")/.." && pwd)"
mkdir -p "$home"/INI "$home"/Message "$home"/Database "$home"/log "$home"/History "$home"/Help
# The code names the log folder "log" and "Log" (one folder on the original system): one folder here too.
[ -e "$home"/Log ] || ln -s log "$home"/Log
cp -r "$repo"/src/Home/INI "$repo"/src/Home/Message "$repo"/src/Home/Help "$home"/
[ -d "$repo"/stubs/Home ] && cp -r "$repo"/stubs/Home/. "$home"/
rm -f "$home"/Database/GUIDta.db
cat "$repo"/src/Home/Schema/*.sql "$repo"/stubs/Demo/*.sql | sqlite3 "$home"/Database/GUIDta.db
