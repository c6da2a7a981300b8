/*
 * Stands in for the serial port's modem lines (DTR, RTS, CTS, DSR, CD) when the "serial port"
 * is one end of a socat pseudo-terminal pair.
 *
 * Mono's SerialPort.Open sets DTR and RTS with the modem ioctls, which a pty refuses with
 * ENOTTY. Loaded with LD_PRELOAD, this library lets exactly TIOCMGET, TIOCMSET, TIOCMBIS and
 * TIOCMBIC succeed when the real call fails with ENOTTY, and reports every line as set for
 * TIOCMGET. Every other call goes to the real ioctl unchanged.
 *
 * It also skips output flushes (tcflush TCOFLUSH, the output half of TCIOFLUSH) on such a pty.
 * A real port's close waits until what was written has gone out, so DiscardOutBuffer after the
 * next Open has nothing left to drop; on a pty the flush empties the peer's unread input, and a
 * frame written just before Close and Open (the clock frame before program A) could be lost.
 *
 * Build: gcc -shared -fPIC -o stubs/ptybridge.so stubs/ptybridge.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <termios.h>
#include <unistd.h>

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

int tcflush(int fd, int queue)
{
    static int (*real_tcflush)(int, int);
    static int (*real_ioctl)(int, unsigned long, ...);
    int lines, saved = errno;

    if (!real_tcflush)
        real_tcflush = (int (*)(int, int))dlsym(RTLD_NEXT, "tcflush");
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    if ((queue == TCOFLUSH || queue == TCIOFLUSH) && isatty(fd) &&
        real_ioctl(fd, TIOCMGET, &lines) == -1 && errno == ENOTTY) {
        errno = saved;
        if (queue == TCOFLUSH)
            return 0;
        queue = TCIFLUSH;
    }
    errno = saved;
    return real_tcflush(fd, queue);
}
