#!/bin/bash
# Starts the program with the stand-in module (stubs/SealedModule) on the far end of its serial line:
#   ./start.sh [COM1|COM2] [CURRENT1 .. CURRENT6 [INPUT1 .. INPUT4]]
# The currents (0 to 25.5 amps) and inputs (ON/OFF) are what the stand-in reports to READ OUTPUT CURRENT ONLY.
set -e
cd "$(dirname "$0")"
port=COM1 other=COM2
case "$1" in COM1|COM2) port=$1; shift;; esac
[ "$port" = COM2 ] && other=COM1
dotnet build -c Release -v q -nologo src/WindowsApplication1.vbproj
dotnet build -c Release -v q -nologo stubs/SealedModule/SealedModule.vbproj
gcc -shared -fPIC -o stubs/serialshim.so stubs/serialshim.c -ldl
run=$PWD/src/bin/Release/net48   # the program's working directory: it opens ./COM1 or ./COM2 here
rm -f "$run/COM1" "$run/COM2" "$run/module-line"
socat pty,raw,echo=0,link="$run/$port" pty,raw,echo=0,link="$run/module-line" &
socat pty,raw,echo=0,link="$run/$other" pty,raw,echo=0 &   # the other port: a line with nothing on its far end
trap 'kill $(jobs -p) 2>/dev/null' EXIT
while [ ! -e "$run/module-line" ] || [ ! -e "$run/$other" ]; do sleep 0.1; done
mono stubs/SealedModule/bin/Release/net48/SealedModule.exe "$run/module-line" "$@" &
cd "$run"
if [ -n "$DISPLAY" ]; then x=; else x="xvfb-run -a"; fi
LD_PRELOAD=$OLDPWD/stubs/serialshim.so $x mono WindowsApplication1.exe
