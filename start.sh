#!/usr/bin/env bash
# Builds and starts the program as a user would, with the stand-ins from stubs/ (see README):
# the law-data site stand-in on 127.0.0.1 (reached through http_proxy) and the browser engine.
set -e
cd "$(dirname "$0")"
dotnet build src/meldarix.vbproj -nologo -v q
dotnet build stubs/lawsite/lawsite.vbproj -nologo -v q
data="/usr/share/条文調理師データ"
[ -d "$data/houritsu" ] || { mkdir -p "$data"; cp -r data/. "$data"; }
port=${LAWSITE_PORT:-8089}
mono stubs/lawsite/bin/Debug/net48/lawsite.exe "$port" & site=$!
trap 'kill $site' EXIT
export MONO_IOMAP=all MONO_BROWSER_ENGINE=webkit http_proxy=http://127.0.0.1:$port
if [ -n "$DISPLAY" ]; then mono src/bin/Debug/net48/meldarix.exe
else xvfb-run -a -s "-screen 0 1920x1200x24" mono src/bin/Debug/net48/meldarix.exe; fi
