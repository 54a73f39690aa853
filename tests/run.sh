#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under mono in a virtual X display,
# with a fresh AppData (XDG_CONFIG_HOME) so every run starts as a first launch.
# Usage: bash tests/run.sh [extra xunit.console arguments, e.g. -class DBManagerTests]
set -euo pipefail
cd "$(dirname "$0")"
dotnet build -c Debug -v q -nologo LabelPrintType12WithMember.Tests.vbproj
runner="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
appdata="$(mktemp -d)"
trap 'rm -rf "$appdata"' EXIT
export MONO_IOMAP=all XDG_CONFIG_HOME="$appdata"
xvfb-run -a -s "-screen 0 1920x1080x24" mono "$runner" bin/Debug/net48/LabelPrintType12WithMember.Tests.dll -noshadow -parallel none "$@" | tee "$appdata/out.txt"
status=${PIPESTATUS[0]}
# The plain closing line: N passed, N failed
awk '/=== TEST EXECUTION SUMMARY ===/{s=1} s && /Total:/{for(i=1;i<=NF;i++){if($i=="Total:")t=$(i+1);if($i=="Failed:")f=$(i+1)} gsub(",","",t);gsub(",","",f)} END{if(t!="")printf "%d passed, %d failed\n", t-f, f}' "$appdata/out.txt"
exit "$status"
