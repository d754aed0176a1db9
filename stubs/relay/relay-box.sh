#!/bin/bash
# relay-box.sh - STAND-IN for the relay box on a serial port (a device).
#
# There is no relay box or serial device on this machine.  This script makes
# COUNT pseudo-terminals with socat, linked as /dev/ttyUSB0 .. /dev/ttyUSB<COUNT-1>
# (so Mono's SerialPort.GetPortNames() lists them).  The far end of each one
# reads the lines the program sends and
#   - appends each to LOGFILE as "<port> <line>" (e.g. "ttyUSB0 N1", CR removed),
#   - echoes it back unchanged (like a loop-back).
# A real port that is closed loses what arrives; this pty would keep echoes
# that come after the program's Close and hand them to its next Open.  The
# shim (below) therefore empties a pty's input queue when it is opened.
# The pty stays open across any number of open/write/close cycles.
#
# Mono can only open a pty as a serial port with the ioctl shim beside this
# script: build it with
#     gcc -shared -fPIC -o ptyshim.so ptyshim.c -ldl
# and run the program with LD_PRELOAD=<this dir>/ptyshim.so.
#
# Usage: relay-box.sh COUNT LOGFILE   starts in the background and returns once every
#        /dev/ttyUSB<i> exists; socat errors go to LOGFILE.err.  Stop it with
#        pkill socat, then remove the /dev/ttyUSB<i> links.
# Needs: socat, bash; root (to create the links in /dev).
set -u

serve() {   # far end of one port: stdin/stdout are the pty master (via socat)
    # Each character goes straight back, as a loop-back would; each whole line is logged.
    local c line=
    while IFS= read -r -N 1 c; do
        printf '%s' "$c"
        if [ "$c" = $'\n' ]; then
            printf '%s %s\n' "$RELAY_PORT" "${line%$'\r'}" >> "$RELAY_LOG"
            line=
        else
            line+=$c
        fi
    done
}

[ "${1:-}" = __serve ] && { serve; exit; }

if [ $# -ne 2 ] || ! [ "$1" -ge 1 ] 2>/dev/null; then
    echo "usage: $0 COUNT LOGFILE" >&2
    exit 2
fi
count=$1
log=$(readlink -f "$2")
self=$(readlink -f "$0")
command -v socat >/dev/null || { echo "relay-box: socat is not installed" >&2; exit 1; }
: >> "$log"

for ((i = 0; i < count; i++)); do
    dev=/dev/ttyUSB$i
    if [ -e "$dev" ] && ! [ -L "$dev" ]; then
        echo "relay-box: $dev exists and is not a link; not touching it" >&2
        exit 1
    fi
    rm -f "$dev"
    # The pty must outlive every Close by the program: socat keeps its own
    # copy of the slave open, so the master sees no EOF/EIO; ignoreeof covers
    # a socat that would not.
    RELAY_PORT=ttyUSB$i RELAY_LOG=$log RELAY_SELF=$self \
        setsid socat PTY,link="$dev",raw,echo=0,ignoreeof \
        'SYSTEM:exec "$RELAY_SELF" __serve' \
        </dev/null >/dev/null 2>>"$log.err" &
done

for ((t = 0; t < 100; t++)); do         # up to 5 s for every link
    ok=1
    for ((i = 0; i < count; i++)); do [ -e "/dev/ttyUSB$i" ] || ok=0; done
    [ $ok = 1 ] && exit 0
    sleep 0.05
done
echo "relay-box: links did not appear (see $log.err)" >&2
exit 1
