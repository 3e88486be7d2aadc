#!/usr/bin/env bash
# Builds AirMusic and starts it under Mono, with the artwork lookup stand-in serving the art folder given.
# Usage: ./start.sh [art folder], the folder holding <artist>/<album>.png (default: ./art).
set -e
art=$(realpath -m "${1:-$(dirname "$0")/art}")
cd "$(dirname "$0")"
dotnet build src -v q -nologo
dotnet build stubs/ArtworkLookup -v q -nologo
port=8931
mono stubs/ArtworkLookup/bin/Debug/net48/ArtworkLookup.exe "$port" "$art" &
trap 'kill $!' EXIT
MONO_IOMAP=all http_proxy=http://127.0.0.1:$port mono src/bin/Debug/net48/AirMusic.exe
