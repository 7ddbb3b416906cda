#!/usr/bin/env bash
# Builds everything and runs all tests under Mono, on an Xvfb display when none is set.
set -euo pipefail
cd "$(dirname "$0")"
if [ -z "${DISPLAY:-}" ]; then
  exec xvfb-run -a -s "-screen 0 1280x1024x24" env START_WINDOW_MANAGER=1 bash "$0" "$@"
fi
if [ -n "${START_WINDOW_MANAGER:-}" ]; then
  openbox >/dev/null 2>&1 &  # minimising a window needs a window manager
fi
export MONO_IOMAP=all FONTCONFIG_FILE="$PWD/fonts.conf"
exec 3< <(exec python3 stubs/lansatro/server.py 0)  # the LansaTro stand-in, on a free port
server=$!
trap 'kill $server 2>/dev/null' EXIT
read -r LANSATRO_URL <&3
export LANSATRO_URL
dotnet test DorvoTec/tests
dotnet test LansaTro/tests --blame-hang-timeout 5m
