#!/usr/bin/env bash
# Builds every part, starts Xvfb and the services (scripts/services.sh), runs all the tests
# (C# and Visual Basic, under Mono) and stops what it started.
set -e
top=$(cd "$(dirname "$0")/.." && pwd)
cd "$top"
dotnet build Fax.sln
Xvfb :99 -screen 0 1280x1024x24 > /dev/null 2>&1 &
xvfb=$!
trap 'scripts/services.sh stop; kill $xvfb 2> /dev/null || true' EXIT
scripts/services.sh start
DISPLAY=:99 dotnet test Fax.sln --no-build
