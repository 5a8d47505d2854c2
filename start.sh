#!/usr/bin/env bash
# Builds (build.sh), starts the terminal stand-in for TERMINAL/ beside run/ (saved as the panel's
# terminal address when none is saved yet), then GestorV2 in run/ the way it runs here: Brazilian
# number format, backslash paths mapped by Mono, fonts.conf's font for the layout, and a virtual
# display with a window manager when none is set. The stand-in stops when the panel ends.
set -euo pipefail
cd "$(dirname "$0")"
./build.sh
export LANG=pt_BR.UTF-8 MONO_IOMAP=all FONTCONFIG_FILE="$PWD/fonts.conf"
cd run
[ -f MODLE_10.DLL ] || printf '..\\TERMINAL\\\n' > MODLE_10.DLL
mono TerminalStandIn.exe ../TERMINAL &
terminal=$!
trap 'kill $terminal 2>/dev/null' EXIT
if [ -n "${DISPLAY:-}" ]; then
  mono GestorV2.exe
else
  xvfb-run -a -s "-screen 0 1024x768x24" bash -c 'openbox >/dev/null 2>&1 & sleep 1; exec mono GestorV2.exe'
fi
