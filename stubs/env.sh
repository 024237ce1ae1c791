#!/bin/bash
# Stands in for the hardware around the program: the serial cable (socat pty pairs and a preload
# library for the modem-line ioctls), the quadcopter (quad/) and a display (Xvfb, openbox). Usage:
#   bash stubs/env.sh <command...>
# /dev/ttyS90 <-> /dev/ttyS91: a pair for self-tests.  /dev/ttyS92 <-> /dev/ttyS93: the
# stand-in quadcopter listens on ttyS93 (its log goes to $QUAD_LOG, default /tmp/quad.log).
D=$(cd "$(dirname "$0")" && pwd)
SO=$D/bin/ptyioctl.so
EXE=$D/quad/bin/Debug/net48/Quad.exe
QUAD_LOG=${QUAD_LOG:-/tmp/quad.log}
LINKS="/dev/ttyS90 /dev/ttyS91 /dev/ttyS92 /dev/ttyS93"
PIDS=()

# The port names are fixed, so runs of this script take turns.
exec 9>/tmp/stubs-env.lock
flock 9

cleanup() {
    for p in "${PIDS[@]}"; do kill "$p" 2>/dev/null; done
    for p in "${PIDS[@]}"; do wait "$p" 2>/dev/null; done
    rm -f $LINKS
}
trap cleanup EXIT
trap 'exit 130' INT
trap 'exit 143' TERM

waitfor() {  # waitfor <seconds> <test...>
    local n=$(($1 * 10)); shift
    until "$@"; do
        n=$((n - 1)); [ $n -gt 0 ] || { echo "env.sh: timed out waiting for: $*" >&2; exit 1; }
        sleep 0.1
    done
}

mkdir -p "$D/bin"
[ "$SO" -nt "$D/ptyioctl.c" ] || gcc -shared -fPIC -O2 -o "$SO" "$D/ptyioctl.c" -ldl || exit 1
if [ ! "$EXE" -nt "$D/quad/Quad.vb" ] || [ ! "$EXE" -nt "$D/quad/Quad.vbproj" ]; then
    dotnet build "$D/quad/Quad.vbproj" -c Debug -nologo -v q >/dev/null || { echo "env.sh: quad build failed" >&2; exit 1; }
fi

rm -f $LINKS
socat pty,raw,echo=0,link=/dev/ttyS90 pty,raw,echo=0,link=/dev/ttyS91 9>&- & PIDS+=($!)
socat pty,raw,echo=0,link=/dev/ttyS92 pty,raw,echo=0,link=/dev/ttyS93 9>&- & PIDS+=($!)
for l in $LINKS; do waitfor 5 test -e "$l"; done

LD_PRELOAD=$SO mono "$EXE" /dev/ttyS93 >"$QUAD_LOG" 2>&1 9>&- & PIDS+=($!)
waitfor 15 grep -q "^Quad on" "$QUAD_LOG"

if [ -z "$DISPLAY" ]; then
    n=99
    while [ -e /tmp/.X$n-lock ] || [ -e /tmp/.X11-unix/X$n ]; do n=$((n + 1)); done
    Xvfb :$n -screen 0 1280x1024x24 -nolisten tcp >/dev/null 2>&1 9>&- & PIDS+=($!)
    waitfor 10 test -e /tmp/.X11-unix/X$n
    export DISPLAY=:$n
    # A window manager gives the windows their title bars, so dialogs can be closed and moved.
    openbox >/dev/null 2>&1 9>&- & PIDS+=($!)
fi

export LD_PRELOAD=$SO MONO_IOMAP=all
# Run in the background and wait, so that a TERM (e.g. from timeout) reaches the trap at once.
"$@" 9>&- <&0 & PIDS+=($!)
wait $!
