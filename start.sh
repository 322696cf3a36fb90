#!/usr/bin/env bash
# Builds and starts the program "web" with the web services stand-in running beside it as its
# http_proxy; the stand-in stops when the program ends. Files the program writes land in the
# working folder.
set -u
here=$(dirname "$0")
port=${PORT:-8181}
dotnet build "$here/001_web/src/web.vbproj" -nologo -v q >/dev/null && dotnet build "$here/stubs/WebServices/WebServices.vbproj" -nologo -v q >/dev/null || exit 1
mono "$here/stubs/WebServices/bin/Debug/net48/WebServices.exe" "$port" &
stub=$!
trap 'kill $stub' EXIT
sleep 1
http_proxy=http://127.0.0.1:$port mono "$here/001_web/src/bin/Debug/net48/web.exe"
