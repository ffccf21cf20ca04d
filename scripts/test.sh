#!/usr/bin/env bash
# Builds the program and its tests and runs the tests under Mono against MariaDB on the display.
set -e
. "$(dirname "$0")/setup.sh"
dotnet build "$top/tests" -nologo -v q
mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net452/xunit.console.exe" \
  "$top/tests/bin/Debug/net48/MODWMSOPVIEW.Tests.dll" -parallel none -noshadow
