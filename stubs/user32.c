/*
 * Stand-in for Windows' user32 library, for the one call the program declares from it:
 * LockWindowUpdate, which stops and restarts the drawing of a window while it is filled.
 * On Mono there is no user32; built as libuser32.so and placed beside A424AF.exe, this lets
 * the call succeed. Drawing is not held back: it only reports success (non-zero).
 *
 * Build: gcc -shared -fPIC -o libuser32.so user32.c
 */
#include <stdint.h>

int LockWindowUpdate(intptr_t hwndLock)
{
    (void)hwndLock;
    return 1;
}
