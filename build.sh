#!/bin/bash
# Builds the printer stand-in, the program and its tests.
#   ./build.sh test    also runs the tests under a virtual display (xvfb-run)
#   ./build.sh start   also starts the program with the stand-in
set -e
cd "$(dirname "$0")"
out=src/bin/Debug/net48
dotnet build tests/SATF.Tests.vbproj -nologo -v quiet
gcc -shared -fPIC -O2 -o "$out/libEpsonFiscalInterface.so" stubs/EpsonFiscalInterface/EpsonFiscalInterface.c
cp "$out/libEpsonFiscalInterface.so" tests/bin/Debug/net48/
export MONO_IOMAP=all LD_LIBRARY_PATH=.${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}
case "$1" in
  test)
    cd tests/bin/Debug/net48
    exec xvfb-run -a -s "-screen 0 1600x1000x24" mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" SATF.Tests.dll -parallel none -noshadow -appdomains denied ;;
  start)
    cd "$out"
    exec mono SATF.exe ;;
esac
