#!/usr/bin/env bash
# Brings up the stand-in radio link (device stand-ins, not the radio or its cable), idempotently:
#  - builds the pty shim stubs/obj/ptyshim.so (stand-in for the cable's modem lines; load it into
#    mono with LD_PRELOAD) and the radio stand-in stubs/bin/Debug/net48/RadioStandIn.exe;
#  - starts two socat pty pairs: /dev/ttyUSB0 <-> /tmp/radio (the stand-in's end) and
#    /dev/ttyUSB1 <-> /tmp/radio-silent (nothing on the far end: the no-answer path);
#  - starts the radio stand-in in the background on /tmp/radio, log /tmp/radio.log, image file
#    from $RADIO_IMAGE (default /tmp/radio.img).
# Needs socat, gcc, mono and the dotnet SDK. Run again at will: what is up stays up.
set -euo pipefail
cd "$(dirname "$0")"
IMAGE="${RADIO_IMAGE:-/tmp/radio.img}"
LOG=/tmp/radio.log

mkdir -p obj
if [ ! -e obj/ptyshim.so ] || [ ptyshim.c -nt obj/ptyshim.so ]; then
    gcc -shared -fPIC -O2 -o obj/ptyshim.so ptyshim.c -ldl
fi
EXE=bin/Debug/net48/RadioStandIn.exe
if [ ! -e "$EXE" ] || [ RadioStandIn.vb -nt "$EXE" ] || [ RadioStandIn.vbproj -nt "$EXE" ]; then
    dotnet build RadioStandIn.vbproj -nologo -v q
fi

# alive <pid file>: its process runs and is one this script started (socat or the stand-in)
alive() {
    [ -f "$1" ] && tr '\0' ' ' 2>/dev/null </proc/"$(cat "$1")"/cmdline | grep -qE '^socat pty|RadioStandIn\.exe'
}

# pair <port> <far end> <pid file>
pair() {
    if ! alive "$3" || [ ! -e "$1" ] || [ ! -e "$2" ]; then
        if alive "$3"; then kill "$(cat "$3")"; sleep 0.2; fi
        rm -f "$1" "$2"
        nohup socat pty,raw,echo=0,link="$1" pty,raw,echo=0,link="$2" </dev/null >/dev/null 2>&1 &
        echo $! >"$3"
        NEW_PAIR=1
    fi
}
NEW_PAIR=0
pair /dev/ttyUSB0 /tmp/radio /tmp/radio-socat.pid
RADIO_PAIR_NEW=$NEW_PAIR
pair /dev/ttyUSB1 /tmp/radio-silent /tmp/radio-silent-socat.pid
for _ in $(seq 50); do
    [ -e /dev/ttyUSB0 ] && [ -e /tmp/radio ] && [ -e /dev/ttyUSB1 ] && [ -e /tmp/radio-silent ] && break
    sleep 0.1
done
[ -e /dev/ttyUSB0 ] && [ -e /tmp/radio ] && [ -e /dev/ttyUSB1 ] && [ -e /tmp/radio-silent ] \
    || { echo "radio-up: socat links did not appear" >&2; exit 1; }

# The stand-in stays if it runs on the same image; a new pty or image starts a new one.
PID=/tmp/radio-standin.pid
if [ "$RADIO_PAIR_NEW" = 0 ] && alive "$PID" \
    && tr '\0' '\n' </proc/"$(cat "$PID")"/cmdline | grep -qxF "$IMAGE"; then
    exit 0
fi
if alive "$PID"; then kill "$(cat "$PID")"; sleep 0.2; fi
: >"$LOG"
nohup mono "$EXE" /tmp/radio "$IMAGE" </dev/null >>"$LOG" 2>&1 &
echo $! >"$PID"
for _ in $(seq 100); do
    grep -q "^radio stand-in on" "$LOG" && exit 0
    alive "$PID" || break
    sleep 0.1
done
echo "radio-up: the stand-in did not start, see $LOG" >&2
exit 1
