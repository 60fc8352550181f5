/*
 * Stand-in for a serial port's modem lines. Preloaded into mono (LD_PRELOAD), it lets the
 * modem-line read (TIOCMGET) that SerialPort.Open makes before it sets DTR and RTS succeed on a
 * pseudo-terminal, which has no modem lines and answers ENOTTY: no line is up. Every other call
 * is passed on.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real)(int, unsigned long, void *);
    va_list args;
    void *arg;
    int result;

    va_start(args, request);
    arg = va_arg(args, void *);
    va_end(args);
    if (!real)
        real = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    result = real(fd, request, arg);
    if (result == -1 && errno == ENOTTY && request == TIOCMGET) {
        *(int *)arg = 0;
        return 0;
    }
    return result;
}
