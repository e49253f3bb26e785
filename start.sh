#!/usr/bin/env bash
# Starts InsgAdmin under Mono with its stand-ins: builds it into build/app beside Editor.exe and
# the ins-ds tree (files already there are kept), serves the update site on 127.0.0.1 and
# stops it when the program ends.
set -e
cd "$(dirname "$0")"
port=${UPDATE_PORT:-8765}
dotnet build src/InsgAdmin.vbproj -o build/app
dotnet build stubs/Editor/Editor.vbproj -o build/app
dotnet build stubs/UpdateSite/UpdateSite.vbproj -o build/updatesite
cp -rn stubs/ins-ds build/app/
mkdir -p build/temp
mono build/updatesite/UpdateSite.exe stubs/UpdateSite/site "$port" & site=$!
trap 'kill $site' EXIT
MONO_IOMAP=all temp="$PWD/build/temp" http_proxy="http://127.0.0.1:$port" mono build/app/InsgAdmin.exe
