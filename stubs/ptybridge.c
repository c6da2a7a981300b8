/*
 * Stands in for the serial port's modem lines (DTR, RTS, CTS, DSR, CD) when the "serial port"
 * is one end of a socat pseudo-terminal pair.
 *
 * Mono's SerialPort.Open sets DTR and RTS with the modem ioctls, which a pty refuses with
 * ENOTTY. Loaded with LD_PRELOAD, this library lets exactly TIOCMGET, TIOCMSET, TIOCMBIS and
 * TIOCMBIC succeed when the real call fails with ENOTTY, and reports every line as set for
 * TIOCMGET. Every other call goes to the real ioctl unchanged.
 *
 * Build: gcc -shared -fPIC -o stubs/ptybridge.so stubs/ptybridge.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    void *arg;
    int ret, saved = errno;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    ret = real_ioctl(fd, request, arg);
    if (ret == -1 && errno == ENOTTY &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET && arg)
            *(int *)arg = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
        errno = saved;
        return 0;
    }
    return ret;
}
