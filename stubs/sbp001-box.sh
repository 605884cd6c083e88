#!/usr/bin/env bash
# Starts or stops the SBP-001 stand-in (SBP001Box/): socat joins it to a pty linked as
# $SBP_PORT (default /dev/ttyUSB0), where the program's port search finds it. Builds the stand-in
# and the preloaded modem-line helper (ptyioctl.c) first.
#   sbp001-box.sh start [stand-in options]     sbp001-box.sh stop
set -e
here=$(cd "$(dirname "$0")" && pwd)
port=${SBP_PORT:-/dev/ttyUSB0}
pidfile=${TMPDIR:-/tmp}/sbp001-box.pid
case "$1" in
start)
    shift
    "$0" stop
    [ "$here/libptyioctl.so" -nt "$here/ptyioctl.c" ] || gcc -shared -fPIC -O2 -o "$here/libptyioctl.so" "$here/ptyioctl.c" -ldl
    box="$here/SBP001Box/bin/Debug/net48/SBP001Box.exe"
    [ -f "$box" ] || dotnet build "$here/SBP001Box" -nologo -v q >&2
    # socat's address syntax takes ":" and "," as separators, so they are escaped.
    socat "pty,link=$port,raw,echo=0,ignoreeof" "EXEC:mono $box $(echo "$*" | sed 's/[:,]/\\&/g')" 2>>"${SBP_BOX_LOG:-/dev/null}" &
    echo $! > "$pidfile"
    for _ in $(seq 50); do [ -e "$port" ] && break; sleep 0.1; done
    ;;
stop)
    [ -f "$pidfile" ] && kill "$(cat "$pidfile")" 2>/dev/null || true
    rm -f "$pidfile"
    ;;
esac
