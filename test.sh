#!/usr/bin/env bash
# Builds everything, starts the database stand-in and runs the tests under Xvfb.
set -e
cd "$(dirname "$0")"
bash build.sh
bash db/start.sh
export MONO_IOMAP=all
RUNNER=$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
timeout 3000 xvfb-run -a -s "-screen 0 1280x1024x24" mono "$RUNNER" out/bin/Tests.dll -noappdomain -parallel none "$@"
