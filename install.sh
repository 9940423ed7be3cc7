#!/usr/bin/env bash
# Installs what this machine lacks (Mono, libgdiplus, Xvfb, ffmpeg) and builds the program, its
# stand-ins and its tests.
set -e
cd "$(dirname "$0")"
missing=()
for package in mono-complete libgdiplus xvfb xauth ffmpeg; do
  dpkg -s "$package" >/dev/null 2>&1 || missing+=("$package")
done
if [ ${#missing[@]} -gt 0 ]; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y "${missing[@]}"
fi
dotnet build tests/Tests.vbproj -nologo -v q
