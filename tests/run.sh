#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, then runs the tests under mono and Xvfb.
set -e
cd "$(dirname "$0")/.."
dotnet build tests/meldarix.Tests.vbproj -nologo -v q
dotnet build stubs/lawsite/lawsite.vbproj -nologo -v q
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
home=$(mktemp -d)
HOME="$home" MONO_IOMAP=all MONO_BROWSER_ENGINE=webkit xvfb-run -a -s "-screen 0 1920x1200x24" \
  mono "$runner" tests/bin/Debug/net48/meldarix.Tests.dll -noshadow -parallel none "$@"
