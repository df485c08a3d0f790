#!/bin/sh
# Builds the stand-in for the Windows DLLs (native/winapi.c) into stubs/lib/
# as libkernel32.so, libuser32.so, libwinmm.so and libnetapi32.so (and their
# capitalised spellings, since Mono matches the DllImport name by case).
set -e
cd "$(dirname "$0")"
mkdir -p lib
gcc -shared -fPIC -O2 -Wall -o lib/libkernel32.so native/winapi.c
for n in Kernel32 user32 User32 winmm Winmm netapi32 Netapi32 NetApi32; do ln -sf libkernel32.so lib/lib$n.so; done
