/* Stand-in for the modem lines of a real serial port, preloaded (LD_PRELOAD) into the tester.
 * Linux ptys refuse TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC with ENOTTY, which makes Mono's
 * SerialPort.Open, RtsEnable and CtsHolding fail. For a pty the lines are kept here per
 * descriptor, CTS following RTS and DSR following DTR, as the board loops them back. A pty also
 * drops the parity bit, so glibc's tcsetattr refuses a reopen with parity (EINVAL): for a pty
 * that is taken as set, as a real port would take it. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <termios.h>

static int lines[4096];

static int real_ioctl(int fd, unsigned long request, void *arg)
{
    static int (*real)(int, unsigned long, ...);
    if (!real)
        real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    return real(fd, request, arg);
}

static int is_pty(int fd)
{
    int modem;
    return fd >= 0 && fd < 4096 && real_ioctl(fd, TIOCMGET, &modem) < 0 && errno == ENOTTY;
}

int ioctl(int fd, unsigned long request, ...)
{
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    int result = real_ioctl(fd, request, arg);
    if (result == 0 || errno != ENOTTY || !is_pty(fd))
        return result;
    int *value = arg;
    switch (request) {
    case TIOCMGET: *value = lines[fd]; return 0;
    case TIOCMSET: lines[fd] = *value; break;
    case TIOCMBIS: lines[fd] |= *value; break;
    case TIOCMBIC: lines[fd] &= ~*value; break;
    default: errno = ENOTTY; return result;
    }
    lines[fd] &= ~(TIOCM_CTS | TIOCM_DSR);
    if (lines[fd] & TIOCM_RTS) lines[fd] |= TIOCM_CTS;
    if (lines[fd] & TIOCM_DTR) lines[fd] |= TIOCM_DSR;
    return 0;
}

int tcsetattr(int fd, int action, const struct termios *settings)
{
    static int (*real)(int, int, const struct termios *);
    if (!real)
        real = (int (*)(int, int, const struct termios *))dlsym(RTLD_NEXT, "tcsetattr");
    int result = real(fd, action, settings);
    if (result < 0 && errno == EINVAL && is_pty(fd))
        return errno = 0;
    return result;
}
