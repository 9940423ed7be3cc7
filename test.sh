#!/usr/bin/env bash
# Installs what is missing, builds, and runs the tests under Xvfb.
set -e
here=$(cd "$(dirname "$0")" && pwd)
"$here/install.sh"
cd "$here/tests/bin/Debug/net48"
mkdir -p FFmpeg
ln -sf "$(command -v ffmpeg)" FFmpeg/ffmpeg.exe
export MONO_IOMAP=all PATH="$here/stubs:$PATH"
xvfb-run -a mono xunit.console.exe Tests.dll -noappdomain -parallel none
