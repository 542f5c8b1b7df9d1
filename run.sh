#!/bin/sh
# Builds bratedor and starts it under Mono in its working folder, the build output, which holds
# the exe, the drill files and hirotypDB.sdf (made from hirotypDB.sql when it is missing).
set -e
top=$(cd "$(dirname "$0")" && pwd)
dotnet build "$top/src/bratedor.vbproj" -nologo -v q
cd "$top/src/bin/Debug/net48"
[ -f hirotypDB.sdf ] || sqlite3 hirotypDB.sdf < hirotypDB.sql
MONO_IOMAP=all ALSA_CONFIG_PATH="$top/stubs/alsa.conf" exec mono bratedor.exe
