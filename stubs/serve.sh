#!/usr/bin/env bash
# Stand-in for the REST service of the registration screen (Logup): json-server on
# localhost:3000. It serves a fresh copy of the seed db.json, so a run changes no tracked file.
cd "$(dirname "$0")" || exit 1
db="$(mktemp -d)/db.json"
cp db.json "$db"
exec node_modules/.bin/json-server --host localhost --port 3000 "$db"
