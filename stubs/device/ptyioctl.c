/* Preloaded (LD_PRELOAD) into the Mono process for the serial device stand-in: Mono 6.8's
 * SerialPort.Open fails on a socat pseudo-terminal because the modem-line ioctls get ENOTTY.
 * This makes TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC succeed where the real call fails with ENOTTY
 * (TIOCMGET reports DSR, CTS and CD on); every other call goes to the real ioctl unchanged.
 * Build: gcc -shared -fPIC -o ptyioctl.so ptyioctl.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real)
        real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int r = real(fd, request, arg);
    if (r == -1 && errno == ENOTTY && (request == TIOCMGET || request == TIOCMSET ||
                                       request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET && arg)
            *(int *)arg = TIOCM_DSR | TIOCM_CTS | TIOCM_CD;
        errno = 0;
        return 0;
    }
    return r;
}
