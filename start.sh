#!/usr/bin/env bash
# Builds (build.sh) and starts GestorV2 in run/ the way it runs here: Brazilian number format,
# backslash paths mapped by Mono, and a virtual display with a window manager when none is set.
set -euo pipefail
cd "$(dirname "$0")"
./build.sh
export LANG=pt_BR.UTF-8 MONO_IOMAP=all
cd run
if [ -n "${DISPLAY:-}" ]; then
  mono GestorV2.exe
else
  xvfb-run -a -s "-screen 0 1024x768x24" bash -c 'openbox >/dev/null 2>&1 & sleep 1; exec mono GestorV2.exe'
fi
