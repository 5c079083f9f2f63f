/*
 * Test helper, not part of the program: Mono 6.8's SerialPort.Open sets the DTR/RTS lines
 * (ioctl TIOCMGET/TIOCMBIS/TIOCMBIC), which a pseudo-terminal refuses with ENOTTY, so Mono
 * cannot open the pty that socat makes for the command-station stand-in. Loaded with
 * LD_PRELOAD, this lets those four modem-line requests succeed on a pty (no lines, CTS/DSR
 * reported as set); every other ioctl goes through unchanged.
 * Build: gcc -shared -fPIC -o ptyshim.so ptyshim.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, void *) = 0;
    va_list ap;
    void *arg;
    int rc;
    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    rc = real_ioctl(fd, request, arg);
    if (rc == -1 && errno == ENOTTY &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET && arg)
            *(int *)arg = TIOCM_CTS | TIOCM_DSR;
        errno = 0;
        return 0;
    }
    return rc;
}
