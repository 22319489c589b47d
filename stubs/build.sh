#!/usr/bin/env bash
# Builds the C stand-ins into stubs/bin (see the top of each .c file) and copies libuser32.so into
# each folder given, beside A424AF.exe, where Mono looks for it.
# Usage: stubs/build.sh [folder...]
set -e
STUBS="$(cd "$(dirname "$0")" && pwd)"
mkdir -p "$STUBS/bin"
gcc -shared -fPIC -o "$STUBS/bin/libptyserial.so" "$STUBS/ptyserial.c" -ldl
gcc -shared -fPIC -o "$STUBS/bin/libuser32.so" "$STUBS/user32.c"
for d in "$@"; do cp -f "$STUBS/bin/libuser32.so" "$d/"; done
