#!/usr/bin/env bash
# Starts the program under Mono on an X display (Xvfb when none is set), against the database
# torrivo on this machine; the database is created from the schema the first time.
set -euo pipefail
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
if ! mysql -uroot -e "use torrivo" >/dev/null 2>&1; then bash scripts/db.sh torrivo; fi
dotnet build 001_TorriVo/src/TorriVo.vbproj -nologo -v:q
# The program runs in its own folder, where its C:\DORVANEX (the folder C:/DORVANEX here) exists.
cd 001_TorriVo/src/bin/Debug/net48
mkdir -p C:/DORVANEX
if [ -n "${DISPLAY:-}" ]; then exec mono TorriVo.exe "$@"; fi
exec xvfb-run -a -s "-screen 0 1280x1024x24" mono TorriVo.exe "$@"
