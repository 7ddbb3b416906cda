#!/usr/bin/env bash
# Builds everything and runs all tests under Mono, on an Xvfb display when none is set.
set -euo pipefail
cd "$(dirname "$0")"
if [ -z "${DISPLAY:-}" ]; then
  exec xvfb-run -a -s "-screen 0 1280x1024x24" bash "$0" "$@"
fi
export MONO_IOMAP=all
dotnet test 001_DorvoTec/tests
