#!/bin/sh
# Builds every part, then runs all the tests with xunit's console runner under Mono and a virtual display.
set -e
cd "$(dirname "$0")"
dotnet build Proofs.slnx
xvfb-run -a mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
  tests/bin/Debug/net48/Tests.dll 001_EmailTextBoxClient/tests/bin/Debug/net48/EmailTextBoxClient.Tests.dll -parallel none
