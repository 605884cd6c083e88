#!/usr/bin/env bash
# Starts the program on this display, with the SBP-001 stand-in (stubs/) on /dev/ttyUSB0 until the
# program ends. The arguments go to the stand-in, for example:
#   ./start.sh --firmware 12.3 --unit 0:RPB-1600-48 --unit 3:RPB-1600-48
set -euo pipefail
cd "$(dirname "$0")"
dotnet build stubs/SBP001Box -nologo -v q
bash stubs/sbp001-box.sh start "$@"
trap 'bash stubs/sbp001-box.sh stop' EXIT
LD_PRELOAD=$PWD/stubs/libptyioctl.so mono src/bin/Debug/net48/SBP001.exe
