#!/bin/sh
# Builds everything into bin/: both parts, the stand-ins of stubs/ (the native libkernel32.so with gcc) and the tests.
set -e
cd "$(dirname "$0")"
mkdir -p bin
gcc -shared -fPIC -O2 -o bin/libkernel32.so stubs/kernel32/kernel32.c
dotnet build LandeLia.sln -nologo -v q
