#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under mono in a virtual X display,
# with a fresh home and AppData (XDG_CONFIG_HOME) so every run starts as a first launch.
# Usage: bash tests/run.sh [extra xunit.console arguments, e.g. -class LabelPrintType12WithMember.Tests.DBManagerTests]
set -euo pipefail
cd "$(dirname "$0")"
dotnet build -c Debug -v q -nologo LabelPrintType12WithMember.Tests.vbproj
runner="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
appdata="$(mktemp -d)"
trap 'rm -rf "$appdata"' EXIT
# A fresh home too: Mono's file dialogs open on ~/Desktop and complain when it is missing.
mkdir -p "$appdata/Desktop"
export MONO_IOMAP=all XDG_CONFIG_HOME="$appdata" HOME="$appdata"
# A test stuck on a dialog ends the run after 20 minutes instead of hanging it.
timeout 1200 xvfb-run -a -s "-screen 0 1920x1080x24" mono "$runner" bin/Debug/net48/LabelPrintType12WithMember.Tests.dll -noshadow -parallel none "$@" | tee "$appdata/out.txt"
status=${PIPESTATUS[0]}
# The plain closing line: N passed, N failed
awk '/=== TEST EXECUTION SUMMARY ===/{s=1} s && /Total:/{for(i=1;i<=NF;i++){if($i=="Total:")t=$(i+1);if($i=="Failed:")f=$(i+1);if($i=="Skipped:")k=$(i+1)} gsub(",","",t);gsub(",","",f);gsub(",","",k)} END{if(t!="")printf "%d passed, %d failed, %d skipped\n", t-f-k, f, k}' "$appdata/out.txt"
exit "$status"
