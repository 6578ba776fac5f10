/* Device stand-in, not the product's code: a pty has no modem-control lines, so Mono's
 * SerialPort.Open fails on one with "Inappropriate ioctl for device". Loaded with LD_PRELOAD,
 * this ioctl answers TIOCMGET, TIOCMSET, TIOCMBIS and TIOCMBIC itself when the real call fails
 * with ENOTTY, keeping the lines in one variable; every other request goes to the real ioctl.
 * Build: gcc -shared -fPIC -o stubs/libmodemctl.so stubs/modemctl.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

static int lines = TIOCM_DTR | TIOCM_RTS;

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, void *);
    va_list args;
    va_start(args, request);
    void *arg = va_arg(args, void *);
    va_end(args);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    int rc = real_ioctl(fd, request, arg);
    if (rc != -1 || errno != ENOTTY)
        return rc;
    int *bits = arg;
    switch (request) {
    case TIOCMGET: *bits = lines; return 0;
    case TIOCMSET: lines = *bits; return 0;
    case TIOCMBIS: lines |= *bits; return 0;
    case TIOCMBIC: lines &= ~*bits; return 0;
    }
    return rc;
}
