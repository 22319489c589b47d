/*
 * Stand-in for the part of the serial line driver that a pseudo-terminal lacks: the modem
 * control lines (DTR, RTS, CTS, ...). Mono's SerialPort sets and reads those lines while it
 * opens a port, and a pty answers "Inappropriate ioctl for device", so the open fails.
 *
 * Loaded with LD_PRELOAD, this wraps ioctl(): when a modem-line request (TIOCMGET, TIOCMSET,
 * TIOCMBIS, TIOCMBIC) fails with ENOTTY on a pty, it answers success instead, TIOCMGET
 * reporting no lines set. Every other call goes to the real ioctl unchanged.
 *
 * Build: gcc -shared -fPIC -o libptyserial.so ptyserial.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>

typedef int (*ioctl_fn)(int, unsigned long, ...);

static int is_pty(int fd)
{
    struct stat st;
    if (fstat(fd, &st) != 0 || !S_ISCHR(st.st_mode))
        return 0;
    unsigned int maj = major(st.st_rdev);
    /* Unix98 pty slaves (136-143) and the /dev/ptmx master side (5:2). */
    return (maj >= 136 && maj <= 143) || (maj == 5 && minor(st.st_rdev) == 2);
}

int ioctl(int fd, unsigned long request, ...)
{
    static ioctl_fn real_ioctl;
    va_list ap;
    void *arg;
    int rc, saved;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);

    if (!real_ioctl)
        real_ioctl = (ioctl_fn)dlsym(RTLD_NEXT, "ioctl");

    rc = real_ioctl(fd, request, arg);
    if (rc == -1 && errno == ENOTTY) {
        saved = errno;
        switch (request) {
        case TIOCMGET:
        case TIOCMSET:
        case TIOCMBIS:
        case TIOCMBIC:
            if (is_pty(fd)) {
                if (request == TIOCMGET && arg)
                    *(int *)arg = 0;
                errno = 0;
                return 0;
            }
            break;
        }
        errno = saved;
    }
    return rc;
}
