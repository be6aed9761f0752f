#!/bin/bash
# Builds everything and runs the tests with Mono under Xvfb (MariaDB started first).
set -e
cd "$(dirname "$0")/.."
bash scripts/start-mariadb.sh >/dev/null
dotnet build RALBETRA.slnx -v:q -nologo
RUNNER="$(ls -d ${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472)/xunit.console.exe"
MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" mono "$RUNNER" tests/bin/Tests.dll -parallel none -noshadow "$@"
