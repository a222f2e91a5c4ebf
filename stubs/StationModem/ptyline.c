/* Stand-in for the modem control lines of a serial port: a pseudo-terminal has none, so
   Mono's SerialPort fails on TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC. Loaded with LD_PRELOAD,
   this answers them for a pty, keeping the bits that were set and reporting CTS, DSR and CD up. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

static int lines = TIOCM_CTS | TIOCM_DSR | TIOCM_CD;

int ioctl(int fd, unsigned long req, ...)
{
    static int (*real)(int, unsigned long, void *);
    va_list ap;
    va_start(ap, req);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real) real = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    int r = real(fd, req, arg);
    if (r == 0 || (errno != ENOTTY && errno != EINVAL)) return r;
    switch (req) {
    case TIOCMGET: *(int *)arg = lines; return 0;
    case TIOCMSET: lines = *(int *)arg | TIOCM_CTS | TIOCM_DSR | TIOCM_CD; return 0;
    case TIOCMBIS: lines |= *(int *)arg; return 0;
    case TIOCMBIC: lines &= ~*(int *)arg | TIOCM_CTS | TIOCM_DSR | TIOCM_CD; return 0;
    }
    return r;
}
