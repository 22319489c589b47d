#!/usr/bin/env bash
# Builds the C stand-ins (see the comment at the top of each .c file):
#   stubs/bin/libptyserial.so  - modem lines for a pty, loaded with LD_PRELOAD
#   stubs/bin/libuser32.so     - user32's LockWindowUpdate, copied beside every A424AF.exe found
#                                in the repo's build output (bin/) and into any folder given as an
#                                argument, since Mono looks for it beside the assembly.
# Usage: stubs/build.sh [folder...]
set -euo pipefail
STUBS="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
ROOT="$(dirname "$STUBS")"
mkdir -p "$STUBS/bin"
gcc -O2 -Wall -shared -fPIC -o "$STUBS/bin/libptyserial.so" "$STUBS/ptyserial.c" -ldl
gcc -O2 -Wall -shared -fPIC -o "$STUBS/bin/libuser32.so" "$STUBS/user32.c"
{
    find "$ROOT" -path "$ROOT/.git" -prune -o -path '*/bin/*' -name A424AF.exe -printf '%h\n'
    for d in "$@"; do printf '%s\n' "$d"; done
} | sort -u | while IFS= read -r dir; do
    [ -d "$dir" ] && cp -f "$STUBS/bin/libuser32.so" "$dir/"
done
