#!/bin/bash
# Builds the program and its tests, then runs the tests under Mono with their own registry,
# settings and display. Needs an X display in DISPLAY (Xvfb where there is none).
set -e
cd "$(dirname "$0")/.."
dotnet build tests/TW08Caddiex64.Tests -c Release -nologo -v q
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
scratch=$(mktemp -d)
export MONO_IOMAP=all MONO_REGISTRY_PATH="$scratch/registry" HOME="$scratch/home" PATH="$PWD/stubs:$PATH"
mono "$runner" tests/TW08Caddiex64.Tests/bin/Release/net48/TW08Caddiex64.Tests.dll -parallel none -noappdomain "$@"
