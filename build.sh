#!/usr/bin/env bash
# Builds ThumbDesk, its stand-ins in stubs/ and the installer, then runs the tests under Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build Tests/ThumbDesk.Tests.vbproj -c Release
export MONO_IOMAP=all MONO_CONFIG="$PWD/stubs/bin/mono.config"
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
status=0
xvfb-run -a -s "-screen 0 1024x768x24" mono "$runner" Tests/bin/Release/net48/ThumbDesk.Tests.dll \
  -noshadow -parallel none -xml Tests/bin/results.xml || status=$?
# The counts from the runner's report, as one closing line.
grep -o '<assembly [^>]*' Tests/bin/results.xml | sed -E 's/.* passed="([0-9]+)" failed="([0-9]+)" skipped="([0-9]+)".*/Tests: \1 passed, \2 failed, \3 skipped/'
exit $status
