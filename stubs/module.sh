#!/bin/bash
# Starts and stops the module stand-in (stubs/ModuleStub, see the top of its Program.vb).
#   stubs/module.sh config                 writes the Mono configuration the program needs to open a
#                                          pseudo-terminal as a serial port, and prints its path
#   stubs/module.sh start [name=value ...] socat links $PORT (default /dev/ttyUSB9, a name Mono's
#                                          SerialPort.GetPortNames lists) to the stand-in's end
#   stubs/module.sh set name=value ...     changes the stand-in's inputs or registers while it runs
#   stubs/module.sh stop-module            stops the stand-in, leaving the line; start-module starts
#                                          it again on it; stop stops both
# A pseudo-terminal has no modem-control lines, so Mono's SerialPort.Open fails on setting DTR and
# RTS; the configuration maps that one call (set_signal) to a harmless libc call.
set -e
HERE="$(cd "$(dirname "$0")" && pwd)"
PORT="${PORT:-/dev/ttyUSB9}"
RUN="/tmp/norlenix-module${PORT//\//-}"
mkdir -p "$RUN"
case "$1" in
  config)
    sed 's#^\(\s*\)\(<dllmap dll="MonoPosixHelper" target=.*\)#\1<dllmap dll="MonoPosixHelper" os="!windows"><dllentry dll="libc.so.6" name="set_signal" target="getpid"/></dllmap>\n\1\2#' \
      /etc/mono/config > /tmp/norlenix-mono.config
    echo /tmp/norlenix-mono.config ;;
  start)
    shift
    [ -f "$HERE/ModuleStub/bin/Debug/net48/ModuleStub.exe" ] || dotnet build "$HERE/ModuleStub" -nologo -v q >/dev/null
    "$0" stop >/dev/null 2>&1 || true
    : > "$RUN/log"
    socat pty,raw,echo=0,link="$PORT" pty,raw,echo=0,link="$RUN/side" & echo $! > "$RUN/socat.pid"
    for i in $(seq 50); do [ -e "$RUN/side" ] && break; sleep 0.1; done
    stty -F "$RUN/side" raw -echo
    "$0" start-module "$@" ;;
  start-module)
    shift
    n=$(grep -c ready "$RUN/log" 2>/dev/null || true)
    rm -f "$RUN/in"; mkfifo "$RUN/in"
    sleep infinity > "$RUN/in" & echo $! > "$RUN/hold.pid"
    mono "$HERE/ModuleStub/bin/Debug/net48/ModuleStub.exe" "$RUN/side" "$@" < "$RUN/in" >> "$RUN/log" 2>&1 & echo $! > "$RUN/module.pid"
    for i in $(seq 100); do [ "$(grep -c ready "$RUN/log")" -gt "${n:-0}" ] && break; sleep 0.1; done
    echo "module on $PORT, requests in $RUN/log" ;;
  set)
    shift
    for kv in "$@"; do echo "$kv" > "$RUN/in"; done ;;
  stop-module)
    kill "$(cat "$RUN/module.pid")" "$(cat "$RUN/hold.pid")" 2>/dev/null || true ;;
  stop)
    for p in module hold socat; do kill "$(cat "$RUN/$p.pid" 2>/dev/null)" 2>/dev/null || true; done ;;
  *) echo "usage: $0 config|start [name=value ...]|set name=value ...|stop-module|start-module|stop" >&2; exit 2 ;;
esac
