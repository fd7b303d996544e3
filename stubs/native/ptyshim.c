/* Stand-in for the modem-control lines of a real RS-232 port. Loaded with LD_PRELOAD under Mono,
 * it wraps ioctl so that TIOCMBIS, TIOCMBIC, TIOCMGET and TIOCMSET, which a pseudo-terminal
 * refuses with ENOTTY (it has no RTS/DTR lines), succeed on a terminal; TIOCMGET then reports no
 * lines set. Everything else goes to the real ioctl. This lets SerialPort.Open work on a pty. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <unistd.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    void *arg;
    int r, err;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    r = real_ioctl(fd, request, arg);
    if (r == -1 && errno == ENOTTY &&
        (request == TIOCMBIS || request == TIOCMBIC || request == TIOCMGET || request == TIOCMSET)) {
        err = errno;
        if (!isatty(fd)) {
            errno = err;
            return r;
        }
        if (request == TIOCMGET && arg)
            *(int *)arg = 0;
        errno = 0;
        return 0;
    }
    return r;
}
