#!/usr/bin/env bash
# Starts the program as a user would: MariaDB and a display when need be, then the list screen.
set -e
. "$(dirname "$0")/setup.sh"
dotnet build "$top/src" -nologo -v q
exec mono "$top/src/bin/Debug/net48/MODWMSOPVIEW.exe"
