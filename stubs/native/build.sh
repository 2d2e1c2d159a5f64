#!/bin/sh
# Compiles the native stand-ins (kernel32, user32, sevLock; see each .c file's top) into the
# program folder, where Mono looks for them: libkernel32.so, libuser32.so, libsevLock.so.
# Usage: stubs/native/build.sh [output folder]   (default: the repository's bin/)
set -e
here=$(cd "$(dirname "$0")" && pwd)
out=${1:-$here/../../bin}
mkdir -p "$out"
for f in kernel32 user32 sevLock; do
    gcc -shared -fPIC -O2 -o "$out/lib$f.so" "$here/$f.c"
done
# 002's status-bar link: Mono 6.8 runs "http://<host>" as a program path (cwd, then PATH), so the
# browser stand-in is linked there; the program folder has to be the cwd or on PATH.
mkdir -p "$out/http:"
ln -sf "$(cd "$here/../bin" && pwd)/xdg-open" "$out/http:/www.bilanz-software.example"
