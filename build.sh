#!/usr/bin/env bash
# Installs what this machine lacks (Mono, Xvfb, socat, gcc, CUPS, python3, e2fsprogs, xdotool, a fixed-pitch font), sets up a printer, builds every project
# and runs the tests under Mono. `bash build.sh start [args]` (what run.sh does) starts the program instead.
set -euo pipefail
cd "$(dirname "$0")"
SUDO=""; [ "$(id -u)" = 0 ] || SUDO=sudo
if ! command -v mono >/dev/null || ! command -v Xvfb >/dev/null || ! command -v socat >/dev/null || ! command -v gcc >/dev/null || ! command -v cupsd >/dev/null || ! command -v ppdc >/dev/null || ! command -v python3 >/dev/null || ! command -v mke2fs >/dev/null || ! command -v xdotool >/dev/null || ! [ -d /usr/share/fonts/truetype/liberation ]; then
  $SUDO apt-get update -qq
  $SUDO apt-get install -y -qq mono-devel libmono-system-windows-forms4.0-cil xvfb socat gcc python3 e2fsprogs xdotool fonts-liberation >/dev/null
  $SUDO apt-get install -y -qq --no-install-recommends cups-daemon cups-client cups-ppdc >/dev/null
fi
# A printer for Print and Page setup: a CUPS queue "RaldeFen" for a generic PostScript printer (its PPD
# made from CUPS' sample driver, taking PostScript as it comes) whose output goes to /dev/null. CUPS
# keeps each printed document in its spool (/var/spool/cups/d*), where the tests read it.
cups_running() { LC_ALL=C lpstat -r 2>/dev/null | grep -q "is running"; }
cups_running || $SUDO cupsd
for _ in 1 2 3 4 5 6 7 8 9 10; do cups_running && break; sleep 1; done
if ! lpstat -v RaldeFen >/dev/null 2>&1; then
  ppd=$(mktemp -d)
  ppdc -d "$ppd" /usr/share/cups/drv/sample.drv
  sed -i '/^\*PCFileName/a *cupsFilter2: "application/postscript application/postscript 0 -"' "$ppd/generic.ppd"
  $SUDO lpadmin -p RaldeFen -E -v file:///dev/null -P "$ppd/generic.ppd" 2>/dev/null
  $SUDO lpadmin -d RaldeFen
  rm -rf "$ppd"
fi
# The registry key that frmView2's Print writes to: every Windows profile has it, Mono's registry starts empty.
mkdir -p ~/.mono/registry/CurrentUser/software/microsoft/windows/currentversion/explorer
# The program's settings folder as its code derives it: CommonApplicationData (/usr/share under Mono),
# a separator that is one of the code's hidden strings (so its digits), and the program's name.
$SUDO mkdir -p /usr/share1285824644RaldeFen
dotnet build tests/Tests.vbproj -nologo -v q -clp:ErrorsOnly
mkdir -p stubs/cnc-machine/bin
gcc -shared -fPIC -o stubs/cnc-machine/bin/ptyserial.so stubs/cnc-machine/ptyserial.c -ldl
export MONO_IOMAP=all
# Lets Mono's SerialPort open the machine stand-in's port (stubs/cnc-machine).
export LD_PRELOAD="$PWD/stubs/cnc-machine/bin/ptyserial.so"
# Lets the program find the outside file manager's stand-in (stubs/file-manager) that Shift + view starts.
export PATH="$PWD/stubs/file-manager:$PATH"
if [ -z "${DISPLAY:-}" ]; then
  n=97; while [ -e /tmp/.X$n-lock ]; do n=$((n + 1)); done
  Xvfb :$n -screen 0 1280x1024x24 >/dev/null 2>&1 &
  trap 'kill $!' EXIT
  export DISPLAY=:$n
  sleep 1
fi
if [ "${1:-}" = start ]; then
  shift
  mono RaldeFen/bin/Debug/net48/RaldeFen.exe "$@"
  exit
fi
# The runner runs from a copy in this checkout, since the tests put files "beside the program" (its folder).
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
mkdir -p tests/bin/runner
cp -r "$packages/xunit.runner.console/2.9.3/tools/net48/." tests/bin/runner/
mono tests/bin/runner/xunit.console.exe tests/bin/Debug/net48/Tests.dll -noshadow -parallel none
