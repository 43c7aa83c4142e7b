#!/usr/bin/env bash
# Builds every part (All.sln) and runs every test project under Mono and Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all PATH="$PWD/stubs/vbnc:$PATH" FONTCONFIG_FILE="$PWD/stubs/fonts/fonts.conf"
dotnet build All.sln -nologo -v q
runner="$(dotnet nuget locals global-packages -l | sed 's/^[^/]*//')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
# The tests run with a home folder of their own holding the program's shipped data folder.
home="$(mktemp -d)"; cp -r "RENTADEX/eXPlorer Files" "$home/"
HOME="$home" LD_PRELOAD="$(bash stubs/ecu/ecu.sh shim)" LD_LIBRARY_PATH="$(bash stubs/shell/shell.sh)" xvfb-run -a mono "$runner" tests/*/bin/Debug/net48/*.Tests.dll -parallel none
