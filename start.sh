#!/bin/bash
# Starts MT1205: the database, the build, then the program (under xvfb-run when there is no screen).
set -e
cd "$(dirname "$0")"
bash db/start.sh
dotnet build src/MT1205.vbproj -v q -nologo
export FONTCONFIG_FILE="$PWD/fonts.conf"
# With no input method, Mono's XIM code fails on characters outside Latin-1: use none unless one is set.
export XMODIFIERS="${XMODIFIERS:-@im=none}"
cd src/bin/Debug/net48
if [ -n "$DISPLAY" ]; then exec mono MT1205.exe; else exec xvfb-run -a -s "-screen 0 1280x1024x24" mono MT1205.exe; fi
