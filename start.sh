#!/usr/bin/env bash
# Starts the game here: builds it and the site's stand-in (stubs/site), points the game's
# SiteAddress setting at the stand-in on 127.0.0.1, puts stubs/ (explorer.exe) on PATH, and
# opens a display with xvfb-run where there is none. SITE_VERSION sets the version the site names.
set -e
cd "$(dirname "$0")"
dotnet build src -o build/game -v q -nologo
dotnet build stubs/site -o build/site -v q -nologo
port=8642
sed -i "s#<value>.*</value>#<value>http://127.0.0.1:$port</value>#" build/game/Zafehouse.exe.config
mono build/site/Site.exe $port "${SITE_VERSION:-1.8}" & site=$!
trap 'kill $site' EXIT
export PATH="$PWD/stubs:$PATH"
if [ -n "$DISPLAY" ]; then mono build/game/Zafehouse.exe; else xvfb-run -a mono build/game/Zafehouse.exe; fi
# "New game" restarts the game in a new process; the site stays up until that one ends too.
while pgrep -f build/game/Zafehouse.exe > /dev/null; do sleep 1; done
