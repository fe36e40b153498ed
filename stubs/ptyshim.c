/* ptyshim.c: stand-in for a serial port's modem lines, preloaded (LD_PRELOAD) into the program
 * under Mono. On a pseudo-terminal it answers the ioctls that only a real serial port knows
 * (modem lines: CTS, DSR and CD held, DTR and RTS kept as set; serial info for custom speeds)
 * and a read that waits forever on an empty line gets an empty read at once, as a Windows serial
 * port gives it (the program reads BytesToRead bytes, also when that is 0), and discarding the
 * output queue is a no-op, since what was written to a pty has already gone out; every other call
 * is passed through to libc. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <poll.h>
#include <stdarg.h>
#include <string.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>
#include <linux/serial.h>
#include <termios.h>

static int lines = TIOCM_DTR | TIOCM_RTS;

static int is_pty(int fd)
{
    struct stat st;
    return fstat(fd, &st) == 0 && S_ISCHR(st.st_mode) && major(st.st_rdev) >= 136 && major(st.st_rdev) <= 143;
}

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    void *arg;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    if (is_pty(fd)) {
        switch (request) {
        case TIOCMGET: *(int *)arg = lines | TIOCM_CTS | TIOCM_DSR | TIOCM_CD; return 0;
        case TIOCMSET: lines = *(int *)arg; return 0;
        case TIOCMBIS: lines |= *(int *)arg; return 0;
        case TIOCMBIC: lines &= ~*(int *)arg; return 0;
        case TIOCGSERIAL: memset(arg, 0, sizeof(struct serial_struct)); return 0;
        case TIOCSSERIAL: return 0;
        }
    }
    return real_ioctl(fd, request, arg);
}

int poll(struct pollfd *fds, nfds_t nfds, int timeout)
{
    static int (*real_poll)(struct pollfd *, nfds_t, int);
    int n;

    if (!real_poll)
        real_poll = (int (*)(struct pollfd *, nfds_t, int))dlsym(RTLD_NEXT, "poll");
    if (nfds != 1 || timeout >= 0 || fds[0].events != POLLIN || !is_pty(fds[0].fd))
        return real_poll(fds, nfds, timeout);
    n = real_poll(fds, nfds, 0);
    if (n == 0) {
        fds[0].revents = POLLIN;
        n = 1;
    }
    return n;
}

int tcflush(int fd, int queue)
{
    static int (*real_tcflush)(int, int);

    if (!real_tcflush)
        real_tcflush = (int (*)(int, int))dlsym(RTLD_NEXT, "tcflush");
    if (queue == TCOFLUSH && is_pty(fd))
        return 0;
    return real_tcflush(fd, queue);
}
