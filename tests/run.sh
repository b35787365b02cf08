#!/usr/bin/env bash
# Builds every project, then runs every test project under Mono and Xvfb.
set -e
cd "$(dirname "$0")/.."
dotnet build Parts.slnx
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
MONO_IOMAP=all xvfb-run -a mono "$runner" tests/*/bin/*Tests.dll -parallel none -noshadow
