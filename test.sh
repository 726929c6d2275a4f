#!/usr/bin/env bash
# Builds everything, starts the database stand-in and runs the tests under Xvfb, the runner beside the
# program in out/bin, so that the files the program reads from its own folder (POS1.wav) are found.
set -e
cd "$(dirname "$0")"
bash build.sh
bash db/start.sh
export MONO_IOMAP=all
cp -n "$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48)"/xunit.* out/bin/
timeout 3000 xvfb-run -a -s "-screen 0 1280x1024x24" mono out/bin/xunit.console.exe out/bin/Tests.dll -noappdomain -parallel none "$@"
