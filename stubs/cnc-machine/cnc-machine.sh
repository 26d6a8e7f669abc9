#!/usr/bin/env bash
# Stand-in for the CNC machine at the far end of the RS-232 cable, the device that frmEIAComm sends
# programs to and receives programs from. socat makes a pseudo-terminal pair: DIR/port is the
# program's end (point the machine's port setting at it), DIR/machine is the machine's end.
#   cnc-machine.sh start DIR        brings the line up; all the program sends is kept in DIR/received
#   cnc-machine.sh send DIR FILE    the machine sends the program file FILE (the operator's punch)
#   cnc-machine.sh stop DIR         takes the line down
# Mono's SerialPort opens DIR/port only with bin/ptyserial.so preloaded (see ptyserial.c, build.sh).
set -eu
d=$2
case $1 in
  start)
    mkdir -p "$d"; : > "$d/received"; rm -f "$d/port" "$d/machine"
    socat -d -d pty,raw,echo=0,link="$d/port" pty,raw,echo=0,link="$d/machine" </dev/null >/dev/null 2>"$d/socat.log" &
    echo $! > "$d/pids"
    while [ ! -e "$d/machine" ]; do sleep 0.1; done
    cat "$d/machine" >> "$d/received" 2>/dev/null </dev/null &
    echo $! >> "$d/pids" ;;
  send) cat "$3" > "$d/machine" ;;
  stop) kill $(cat "$d/pids") 2>/dev/null || true ;;
esac
