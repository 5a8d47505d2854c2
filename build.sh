#!/usr/bin/env bash
# Installs what a fresh Debian machine lacks, builds every part and lays out run/: GestorV2 beside
# the helpers it starts by file name (MODL_0N.EXE, with their run bits) and the terminal stand-in.
set -euo pipefail
cd "$(dirname "$0")"
need=()
for p in mono-complete xvfb xauth openbox fonts-liberation; do dpkg -s "$p" >/dev/null 2>&1 || need+=("$p"); done
if [ ${#need[@]} -gt 0 ]; then
  sudo=""; [ "$(id -u)" = 0 ] || sudo=sudo
  $sudo apt-get update -qq
  DEBIAN_FRONTEND=noninteractive $sudo apt-get install -y -qq "${need[@]}" >/dev/null
fi
dotnet build Panel.slnx -nologo -v q -clp:NoSummary
mkdir -p run
cp GestorV2/src/bin/Debug/net48/* run/
cp MODL01/src/bin/Debug/net48/MODL01.exe run/MODL_01.EXE
cp ENVIERCLONES/src/bin/Debug/net48/ENVIERCLONES.exe run/MODL_02.EXE
cp MODL03/src/bin/Debug/net48/MODL03.exe run/MODL_03.EXE
cp MODL07/src/bin/Debug/net48/MODL07.exe run/MODL_07.EXE
cp stubs/Notifier/bin/Debug/net48/Notifier.exe run/MODL_04.EXE
cp stubs/StopCopier/bin/Debug/net48/StopCopier.exe run/MODL_05.EXE
cp stubs/StopCopier/bin/Debug/net48/StopCopier.exe run/MODL_06.EXE
cp stubs/Terminal/bin/Debug/net48/Terminal.exe run/TerminalStandIn.exe
chmod +x run/*.EXE
