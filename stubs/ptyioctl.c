/* ptyioctl: LD_PRELOAD library for the program under Mono when its serial port is the
 * radio stand-in's pseudo-terminal. A pty has no modem-control lines, so the modem ioctls
 * that Mono's SerialPort issues on open (DTR/RTS) fail there; this answers them as success.
 * Build: gcc -shared -fPIC -O2 -o ptyioctl.so ptyioctl.c -ldl
 * Use:   LD_PRELOAD=/path/ptyioctl.so mono Valredex.exe */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

static int (*real_ioctl)(int, unsigned long, void *);

int ioctl(int fd, unsigned long req, ...)
{
    va_list ap;
    void *arg;
    int r;
    va_start(ap, req);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    r = real_ioctl(fd, req, arg);
    if (r == -1 && (errno == EINVAL || errno == ENOTTY || errno == EIO)) {
        switch (req) {
        case TIOCMGET:
            if (arg)
                *(int *)arg = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CAR;
            errno = 0;
            return 0;
        case TIOCMSET:
        case TIOCMBIS:
        case TIOCMBIC:
        case TIOCSBRK:
        case TIOCCBRK:
            errno = 0;
            return 0;
        }
    }
    return r;
}
