#!/usr/bin/env bash
# Stand-in for the desktop editor program that keeps the library: lays out a sample library in the
# folder it is given, as the editor keeps it under the roaming folder:
#   DIR/config/Tonium/Pacemaker/Music.DB  (library.sql, with DIR as :root)
#   DIR/music/                            (a file for each track but "Low Tide" and "Echo Chamber")
set -euo pipefail
mkdir -p "${1:?usage: make-library.sh DIR}/config/Tonium/Pacemaker" "$1/music"
dir=$(cd "$1" && pwd)
db="$dir/config/Tonium/Pacemaker/Music.DB"
rm -f "$db" "$dir"/music/*
sqlite3 -cmd ".parameter set :root \"'$dir'\"" "$db" < "$(dirname "$0")/library.sql"
sqlite3 "$db" "select location from Tracks where title not in ('Low Tide', 'Echo Chamber')" |
    while IFS= read -r file; do echo "sample audio" > "$file"; done
