#!/usr/bin/env bash
# Builds the library and its tests, and runs the tests under Mono and Xvfb.
set -euo pipefail
cd "$(dirname "$0")/.."
source scripts/setup.sh
dotnet build tests/JKBiblioteka35.Tests.vbproj
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
xvfb-run -a mono "$runner" tests/bin/Debug/net48/JKBiblioteka35.Tests.dll -parallel none
