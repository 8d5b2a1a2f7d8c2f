#!/usr/bin/env bash
# Installs what the game and its tests need, builds both and runs the tests under a virtual display.
set -euo pipefail
cd "$(dirname "$0")/.."
dpkg -s mono-complete xvfb xdotool fonts-liberation >/dev/null 2>&1 || {
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-complete xvfb xdotool fonts-liberation >/dev/null
}
dotnet build tests/DodgeBlocks.Tests.vbproj
export FONTCONFIG_FILE="$PWD/src/fonts.conf"
xvfb-run -a -s "-screen 0 1280x800x24" mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
  tests/bin/Debug/net48/DodgeBlocks.Tests.dll -parallel none
