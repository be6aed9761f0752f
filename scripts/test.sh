#!/bin/bash
# Builds everything and runs the tests with Mono under Xvfb (MariaDB started first). Extra
# arguments go to the xunit runner (e.g. -class Tests.UpSystemTests).
set -e
cd "$(dirname "$0")/.."
bash scripts/start-mariadb.sh >/dev/null
dotnet build RALBETRA.slnx -v:q -nologo
RUNNER="$(ls -d ${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472)/xunit.console.exe"
set +e
MONO_IOMAP=all timeout 1500 xvfb-run -a -s "-screen 0 1280x1024x24" mono "$RUNNER" tests/bin/Tests.dll -parallel none -noshadow "$@" | tee /tmp/ralbetra-tests.log
rc=${PIPESTATUS[0]}
awk -F'[:,]' '/Tests  Total:/ {t=$2; e=$4; f=$6; print (t-e-f) " passed, " (e+f) " failed"}' /tmp/ralbetra-tests.log
exit $rc
