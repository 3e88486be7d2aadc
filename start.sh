#!/usr/bin/env bash
# Builds AirMusic and starts it under Mono.
set -e
cd "$(dirname "$0")"
dotnet build src -v q -nologo
MONO_IOMAP=all exec mono src/bin/Debug/net48/AirMusic.exe
