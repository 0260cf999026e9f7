#!/usr/bin/env bash
# Installs what FirstNote needs from Debian's packages, builds it with its tests, and runs them
# under Mono and Xvfb, with their settings and files in a temporary HOME.
set -e
cd "$(dirname "$0")/.."
export DEBIAN_FRONTEND=noninteractive
apt-get update -qq
apt-get install -y -qq mono-devel xvfb xauth >/dev/null
dotnet build tests/FirstNote.Tests/FirstNote.Tests.vbproj -c Release
runner=${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
export HOME=$(mktemp -d) MONO_IOMAP=all
timeout 600 xvfb-run -a mono "$runner" tests/FirstNote.Tests/bin/Release/net48/FirstNote.Tests.dll -parallel none
