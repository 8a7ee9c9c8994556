#!/bin/bash
# Starts Clusterm under Mono in run/ together with the stand-ins from stubs/: the DX-cluster node
# (127.0.0.1:7300), an SMTP server (127.0.0.1:2525), a radio on the serial port COM3 and a browser.
# Stand-in output goes to run/node.log, run/smtp.log and run/radio.log; the stand-ins stop when
# Clusterm exits.
set -e
ROOT="$(cd "$(dirname "$0")" && pwd)"
cd "$ROOT"
CLUSTERM="$ROOT/src/bin/Debug/net48/Clusterm.exe"
NODE="$ROOT/stubs/node/bin/Debug/net48/Node.exe"

# Build when an output is missing or a file in its project folder is newer than it.
needs_build() {
    [ ! -f "$1" ] || [ -n "$(find "$2" \( -name bin -o -name obj \) -prune -o -type f -newer "$1" -print -quit)" ]
}
if needs_build "$CLUSTERM" src || needs_build "$NODE" stubs/node; then
    if grep -qs Node.vbproj ./*.sln ./*.slnx; then
        dotnet build
    else
        dotnet build src/Clusterm.vbproj
        dotnet build stubs/node/Node.vbproj
    fi
fi

RUN="$ROOT/run"
mkdir -p "$RUN"
cp src/bandplan_r1.xml "$RUN"/'c:\contest475\bandplan_r1.xml'
cd "$RUN"

PIDS=()
stop() {
    [ ${#PIDS[@]} -gt 0 ] && kill "${PIDS[@]}" 2>/dev/null
    return 0
}
trap stop EXIT
trap 'exit 130' INT TERM

# DX-cluster node.
: > node.log
mono "$NODE" 7300 > node.log 2>&1 &
PIDS+=($!)

# SMTP server that prints every message.
if python3 -c 'import smtpd' 2>/dev/null; then
    python3 -u -m smtpd -n -c DebuggingServer 127.0.0.1:2525 > smtp.log 2>&1 &
    PIDS+=($!)
else
    echo "python3 has no smtpd module: no SMTP stand-in (mail from Clusterm will fail)" >&2
fi

# Radio: a pseudo-tty linked as COM3 here; socat prints every byte written to it.
gcc -shared -fPIC -o "$RUN/ptyioctl.so" "$ROOT/stubs/ptyioctl.c" -ldl
rm -f COM3
socat -x -u pty,link=COM3,raw,echo=0 OPEN:/dev/null > radio.log 2>&1 &
PIDS+=($!)

# Clusterm reads cat.ini and connects at start, so wait for COM3 and the node.
for i in $(seq 50); do
    [ -e COM3 ] && grep -qs Listening node.log && break
    sleep 0.2
done

export PATH="$ROOT/stubs:$PATH"
export LANG=sv_SE.UTF-8
set +e
if [ -n "$DISPLAY" ]; then
    env LD_PRELOAD="$RUN/ptyioctl.so" mono "$CLUSTERM"
else
    xvfb-run -a -s "-screen 0 1600x1000x24" env LD_PRELOAD="$RUN/ptyioctl.so" mono "$CLUSTERM"
fi
