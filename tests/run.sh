#!/bin/sh
# Builds the program and its tests, then runs the tests under Mono in a virtual display with a
# window manager (Form.Activated needs one), one at a time, with a home folder of their own.
set -e
cd "$(dirname "$0")"
dotnet build -nologo -v q TIApp.Tests.vbproj
PACKAGES="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')"
RUNNER="$PACKAGES/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
export HOME="$(mktemp -d)" MONO_IOMAP=all
xvfb-run -a sh -c "openbox >/dev/null 2>&1 & sleep 1; mono '$RUNNER' bin/Debug/net48/TIApp.Tests.dll -parallel none $*"
