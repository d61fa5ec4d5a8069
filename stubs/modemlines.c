/*
 * Stand-in help for the display board on the serial line (README, "Stand-ins").
 * The board stand-in is a pseudo-terminal, and a pseudo-terminal refuses the modem-line requests
 * that Mono's SerialPort.Open makes ("Inappropriate ioctl for device"). Loaded with LD_PRELOAD,
 * this library answers those requests with success where the real call fails, reading every
 * modem line as low, and passes every other call through unchanged.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list args;
    va_start(args, request);
    void *arg = va_arg(args, void *);
    va_end(args);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int result = real_ioctl(fd, request, arg);
    if (result == -1 && (request == TIOCMBIS || request == TIOCMBIC || request == TIOCMSET || request == TIOCMGET)) {
        if (request == TIOCMGET && arg)
            *(int *)arg = 0;
        return 0;
    }
    return result;
}
