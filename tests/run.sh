#!/bin/bash
# Builds the program, the stand-in module and the tests, then runs every test under Mono and Xvfb
# with the serial shim preloaded.
set -e
cd "$(dirname "$0")/.."
dotnet build -c Release -v q -nologo tests/TESTS.vbproj
gcc -shared -fPIC -o stubs/serialshim.so stubs/serialshim.c -ldl
runner=$(find ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48 -name xunit.console.exe)
LD_PRELOAD=$PWD/stubs/serialshim.so xvfb-run -a -s "-screen 0 1024x768x24" \
    mono "$runner" tests/bin/Release/net48/TESTS.dll -parallel none
