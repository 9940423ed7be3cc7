#!/usr/bin/env bash
# Starts the program with what it needs from stubs/: ffmpeg beside it as FFmpeg/ffmpeg.exe, the
# stand-in site's plug-in in plugin/, the stand-in site served on 127.0.0.1:$SITE_PORT, and the
# stand-in vbnc and xdg-open first on PATH. Under Xvfb when there is no display.
set -e
here=$(cd "$(dirname "$0")" && pwd)
"$here/install.sh"
app="$here/002_FreeVimeoDownloader/src/bin/Debug/net48"
mkdir -p "$app/FFmpeg" "$app/plugin" "$here/downloads"
ln -sf "$(command -v ffmpeg)" "$app/FFmpeg/ffmpeg.exe"
cp "$here"/stubs/plugin/*.vb "$app/plugin/"
# The data folder, under the keys that the hidden-string stand-in gives the settings file.
[ -f "$app/-702814265" ] || printf '[-702819021]\n-702819010=%s/\n' "$here/downloads" > "$app/-702814265"
site="$here/stubs/site"
[ -f "$site/clip.mp4" ] || ffmpeg -loglevel error -f lavfi -i testsrc=duration=5:size=640x360:rate=25 \
  -f lavfi -i sine=duration=5 -shortest -pix_fmt yuv420p -movflags +faststart "$site/clip.mp4"
python3 -m http.server "${SITE_PORT:-8765}" --bind 127.0.0.1 --directory "$site" >/dev/null 2>&1 &
server=$!
trap 'kill $server' EXIT
export MONO_IOMAP=all PATH="$here/stubs:$PATH" XDG_OPEN_LOG="$here/opened.txt"
cd "$app"
if [ -n "$DISPLAY" ]; then mono FreeVimeoDownloader.exe; else xvfb-run -a mono FreeVimeoDownloader.exe; fi
