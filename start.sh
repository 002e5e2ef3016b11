#!/usr/bin/env bash
# Starts SAM under Mono (it needs an X display: a desktop, or xvfb-run). Builds it first when
# there is no build, and, as an installer would, puts the default database made from
# src/accman2default.sql into the data folder when it is not there.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
exe="$here/src/bin/Debug/net48/SAM.exe"
[ -f "$exe" ] || dotnet build "$here/src/SAM.vbproj" -nologo -v q
data="${XDG_CONFIG_HOME:-$HOME/.config}/Quest Accman"
mkdir -p "$data"
[ -f "$data/accman2default.db3" ] || sqlite3 "$data/accman2default.db3" < "$here/src/accman2default.sql"
MONO_IOMAP=all exec mono "$exe"
