#!/bin/bash
# Builds the site, starts it (start.sh), runs the tests against it and stops it again.
set -e
cd "$(dirname "$0")"
export PORT=${PORT:-8080}
page="http://127.0.0.1:$PORT/admin/passwordresetportal/Introduction.aspx"
dotnet build src/App.vbproj
./start.sh &
site=$!
trap 'kill $site; wait $site || true' EXIT
tries=0
until curl -sf -o /dev/null "$page"; do
    (( ++tries < 60 )) || { echo "the site did not answer" >&2; exit 1; }
    sleep 1
done
echo "the site serves the page at $page"
dotnet test tests
