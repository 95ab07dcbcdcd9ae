#!/bin/bash
# Builds the program, the stand-in module and the tests, then runs every test under Mono and Xvfb
# with the serial shim preloaded.
set -e
cd "$(dirname "$0")/.."
dotnet build -c Release -v q -nologo tests/TESTS.vbproj
gcc -shared -fPIC -o stubs/serialshim.so stubs/serialshim.c -ldl
# The printer: CUPS with cups-pdf's "PDF" printer as the default; jobs land in ~/PDF.
pgrep -x cupsd >/dev/null || cupsd
for i in $(seq 50); do lpstat -r >/dev/null 2>&1 && break; sleep 0.2; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
runner=$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
LD_PRELOAD=$PWD/stubs/serialshim.so xvfb-run -a -s "-screen 0 1024x768x24" \
    mono "$runner" tests/bin/Release/net48/TESTS.dll -parallel none
