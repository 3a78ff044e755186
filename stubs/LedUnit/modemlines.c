/*
 * Stand-in for a serial port's modem lines (RTS, DTR, CTS, ...), loaded with LD_PRELOAD.
 * A pseudo terminal has no modem lines, and Mono's SerialPort.Open fails when the kernel
 * answers ENOTTY to TIOCMGET or TIOCMSET. Where the real ioctl fails so for one of the
 * modem-line requests, this keeps the line bits itself and reports success.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

static int lines;

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, void *);
    va_list ap;
    int *bits;
    int result;

    va_start(ap, request);
    bits = va_arg(ap, int *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    result = real_ioctl(fd, request, bits);
    if (result != -1 || errno != ENOTTY)
        return result;
    switch (request) {
    case TIOCMGET:
        *bits = lines;
        return 0;
    case TIOCMSET:
        lines = *bits;
        return 0;
    case TIOCMBIS:
        lines |= *bits;
        return 0;
    case TIOCMBIC:
        lines &= ~*bits;
        return 0;
    }
    return result;
}
