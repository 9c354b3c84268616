#!/usr/bin/env bash
# Builds src/ and serves it on http://127.0.0.1:8080/WebForm1.aspx until stopped;
# "bash run.sh test" runs the tests against it instead, then stops it.
set -e
cd "$(dirname "$0")"
dotnet build src
trap 'kill $(jobs -p) 2>/dev/null' EXIT
PATH="$PWD/stubs:$PATH" fastcgi-mono-server4 /applications=/:"$PWD/src" /socket=tcp:127.0.0.1:9000 &
nginx -p "$PWD/" -c nginx.conf &
[ "$1" = test ] || wait
for i in $(seq 60); do curl -sf -o /dev/null http://127.0.0.1:8080/WebForm1.aspx && break; sleep 1; done
dotnet test tests
