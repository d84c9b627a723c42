/*
 * Stand-in for the modem-control lines of a real serial port, loaded with LD_PRELOAD into the
 * program under Mono. Mono's SerialPort.Open reads and sets the modem lines (ioctl TIOCMGET,
 * TIOCMSET, TIOCMBIS, TIOCMBIC); a pseudo-terminal, which carries the link to the unit stand-in,
 * refuses those with ENOTTY and Open fails. Here those four calls succeed when the real ioctl
 * says ENOTTY: the lines set are remembered (per process) and read back by TIOCMGET.
 * Every other ioctl goes to the C library unchanged.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

static int lines;

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real)(int, unsigned long, ...);
    va_list ap;
    void *arg;
    int r;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real)
        real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    r = real(fd, request, arg);
    if (r == -1 && errno == ENOTTY && arg) {
        switch (request) {
        case TIOCMGET: *(int *)arg = lines; return 0;
        case TIOCMSET: lines = *(int *)arg; return 0;
        case TIOCMBIS: lines |= *(int *)arg; return 0;
        case TIOCMBIC: lines &= ~*(int *)arg; return 0;
        }
    }
    return r;
}
