#!/usr/bin/env bash
# Starts, restarts or stops the SBP-001 stand-in (SBP001Box/). socat keeps a pty pair: one end is
# linked as $SBP_PORT (default /dev/ttyUSB0), where the program's port search finds it, and the
# stand-in serves the other. A start while socat runs restarts only the stand-in, with new options,
# and the program's open port stays joined to it. Builds the stand-in and the preloaded modem-line
# helper (ptyioctl.c) first.
#   sbp001-box.sh start [stand-in options]     sbp001-box.sh stop
set -e
here=$(cd "$(dirname "$0")" && pwd)
port=${SBP_PORT:-/dev/ttyUSB0}
run=${TMPDIR:-/tmp}/sbp001-box
log=${SBP_BOX_LOG:-/dev/null}
case "$1" in
start)
    shift
    [ "$here/libptyioctl.so" -nt "$here/ptyioctl.c" ] || gcc -shared -fPIC -O2 -o "$here/libptyioctl.so" "$here/ptyioctl.c" -ldl
    box="$here/SBP001Box/bin/Debug/net48/SBP001Box.exe"
    [ -f "$box" ] || dotnet build "$here/SBP001Box" -nologo -v q >&2
    [ -f "$run.box" ] && kill "$(cat "$run.box")" 2>/dev/null || true
    if ! { [ -f "$run.socat" ] && kill -0 "$(cat "$run.socat")" 2>/dev/null; }; then
        socat "pty,link=$port,raw,echo=0,ignoreeof" "pty,link=$run.end,raw,echo=0,ignoreeof" 2>>"$log" &
        echo $! > "$run.socat"
        for _ in $(seq 50); do [ -e "$port" ] && [ -e "$run.end" ] && break; sleep 0.1; done
    fi
    mono "$box" "$run.end" "$@" 2>>"$log" &
    echo $! > "$run.box"
    # Ready once it holds its end of the pty open.
    for _ in $(seq 100); do ls -l "/proc/$!/fd" 2>/dev/null | grep -q "$(readlink "$run.end")" && break; sleep 0.1; done
    ;;
stop)
    for pid in "$run.box" "$run.socat"; do
        [ -f "$pid" ] && kill "$(cat "$pid")" 2>/dev/null || true
        rm -f "$pid"
    done
    ;;
esac
