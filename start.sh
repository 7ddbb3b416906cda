#!/usr/bin/env bash
# Builds LansaTro and starts it on the display in $DISPLAY.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build 002_LansaTro/src -v q -nologo
export MONO_IOMAP=all
exec mono 002_LansaTro/src/bin/Debug/net48/LansaTro.exe
