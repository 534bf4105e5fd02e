/* Stand-in for the modem lines of a real serial port, preloaded (LD_PRELOAD) into the tester.
 * Linux ptys refuse TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC with ENOTTY, which makes Mono's
 * SerialPort.Open, RtsEnable and CtsHolding fail. Where they do, the lines are kept here per
 * descriptor, CTS following RTS and DSR following DTR, as the board loops them back. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

static int lines[4096];

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int result = real_ioctl(fd, request, arg);
    if (result == 0 || errno != ENOTTY || fd < 0 || fd >= 4096)
        return result;
    int *value = arg;
    switch (request) {
    case TIOCMGET: *value = lines[fd]; return 0;
    case TIOCMSET: lines[fd] = *value; break;
    case TIOCMBIS: lines[fd] |= *value; break;
    case TIOCMBIC: lines[fd] &= ~*value; break;
    default: return result;
    }
    lines[fd] &= ~(TIOCM_CTS | TIOCM_DSR);
    if (lines[fd] & TIOCM_RTS) lines[fd] |= TIOCM_CTS;
    if (lines[fd] & TIOCM_DTR) lines[fd] |= TIOCM_DSR;
    errno = 0;
    return 0;
}
