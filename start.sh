#!/usr/bin/env bash
# Builds LansaTro, starts the LansaTro stand-in on 127.0.0.1:${LANSATRO_PORT:-8080}, then LansaTro on
# the display in $DISPLAY.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build LansaTro/src -v q -nologo
python3 stubs/lansatro/server.py "${LANSATRO_PORT:-8080}" &
trap 'kill $! 2>/dev/null' EXIT
export MONO_IOMAP=all FONTCONFIG_FILE="$PWD/fonts.conf"
mono LansaTro/src/bin/Debug/net48/LansaTro.exe
