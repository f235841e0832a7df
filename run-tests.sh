#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Mono on a virtual X display.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/SELRIVEL.Tests/SELRIVEL.Tests.vbproj -c Release -nologo -v q
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
. stubs/mono-env.sh
# The tests get a home of their own: registry, Favorites, Music and Pictures folders.
export HOME="$(mktemp -d)"
xvfb-run -a -s "-screen 0 1024x768x24" mono "$runner" tests/SELRIVEL.Tests/bin/Release/net48/SELRIVEL.Tests.dll -noappdomain -parallel none "$@"
