#!/usr/bin/env bash
# Starts the program under Mono, on a virtual display (Xvfb :99) when there is none.
set -euo pipefail
cd "$(dirname "$0")"
[ -f 003_RaldeFen/src/bin/Debug/net48/RaldeFen.exe ] || dotnet build tests/Tests.vbproj -nologo -v q -clp:ErrorsOnly
export MONO_IOMAP=all
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 &
  export DISPLAY=:99
  sleep 1
fi
# Lets Mono's SerialPort open the machine stand-in's port (stubs/cnc-machine).
if [ -f stubs/cnc-machine/bin/ptyserial.so ]; then export LD_PRELOAD="$PWD/stubs/cnc-machine/bin/ptyserial.so"; fi
exec mono 003_RaldeFen/src/bin/Debug/net48/RaldeFen.exe "$@"
