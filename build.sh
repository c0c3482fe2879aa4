#!/bin/bash
# Builds everything into bin/: the Windows stand-ins of stubs/win32 (as libkernel32.so, ...)
# and the programs ClearTemp.exe, SeltaVik.exe and Uninstall.exe.
# "bash build.sh test" then builds the tests and runs them all under Mono, windows under Xvfb.
set -e
cd "$(dirname "$0")"
mkdir -p bin
for c in stubs/win32/*.c; do
  [ -e "$c" ] && gcc -shared -fPIC -O2 -Wall -o "bin/lib$(basename "$c" .c).so" "$c"
done
for p in 001_ClearTemp/src/ClearTemp.vbproj 002_GarreRen/src/GarreRen.vbproj 003_OdebratorSpace/src/OdebratorSpace.vbproj; do
  dotnet build -nologo -v q "$p"
done
if [ "$1" = test ]; then
  dotnet build -nologo -v q Tests/Tests.vbproj
  runner="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
  scratch=$(mktemp -d)
  trap 'rm -rf "$scratch"' EXIT
  # A scratch TMPDIR keeps ClearTemp and the tests away from this machine's own /tmp.
  mkdir -p "$scratch/home"
  export MONO_IOMAP=all TMPDIR="$scratch" HOME="$scratch/home" PATH="$PWD/stubs/bin:$PATH" LD_LIBRARY_PATH="$PWD/bin"
  timeout 900 xvfb-run -a mono "$runner" Tests/bin/Tests.dll -noshadow
fi
