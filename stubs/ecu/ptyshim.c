/* Stand-in helper for the ECU simulator (stubs/ecu): an LD_PRELOAD library that lets Mono's SerialPort open a pseudo-terminal. */
/* A pty refuses the modem-line requests (ENOTTY) that SerialPort makes when it opens and sets
   DTR/RTS; on a terminal that refuses them this answers TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC
   from a per-descriptor record, with CTS, DSR and CD always on. Every other request passes. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <termios.h>
#include <unistd.h>

#define MAXFD 4096
static int lines[MAXFD];

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int saved = errno;
    int r = real_ioctl(fd, request, arg);
    if (r == -1 && (errno == ENOTTY || errno == EINVAL) && fd >= 0 && fd < MAXFD && arg &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC) &&
        isatty(fd)) {
        int *bits = (int *)arg;
        switch (request) {
        case TIOCMGET: *bits = lines[fd] | TIOCM_CTS | TIOCM_DSR | TIOCM_CD; break;
        case TIOCMSET: lines[fd] = *bits & (TIOCM_DTR | TIOCM_RTS); break;
        case TIOCMBIS: lines[fd] |= *bits & (TIOCM_DTR | TIOCM_RTS); break;
        case TIOCMBIC: lines[fd] &= ~*bits; break;
        }
        errno = saved;
        return 0;
    }
    return r;
}
