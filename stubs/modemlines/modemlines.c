/* Stand-in for a serial port's modem lines and driver, loaded with LD_PRELOAD (Mono's SerialPort
 * on a socat pair or a serial port):
 * - a pseudo-terminal has no modem lines (DTR, RTS, CTS...), and SerialPort.Open fails when it
 *   reads or sets them: those requests are answered with success where the real call fails with
 *   ENOTTY;
 * - SerialPort.ReadExisting waits in poll() until data comes when none is there, where a serial
 *   driver on Windows answers at once with nothing: a poll without time limit for input on any
 *   terminal device (isatty), a pseudo-terminal or a real serial port, returns at once, so that a
 *   read of nothing returns nothing and a read of something waits in read() as it would have
 *   waited in poll(). */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <poll.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <unistd.h>

static int (*real_ioctl)(int, unsigned long, ...);

int ioctl(int fd, unsigned long request, ...)
{
    va_list args;
    va_start(args, request);
    void *arg = va_arg(args, void *);
    va_end(args);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int result = real_ioctl(fd, request, arg);
    if (result == -1 && errno == ENOTTY &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET)
            *(int *)arg = TIOCM_DSR | TIOCM_CTS | TIOCM_CD;
        return 0;
    }
    return result;
}

int poll(struct pollfd *fds, nfds_t nfds, int timeout)
{
    static int (*real_poll)(struct pollfd *, nfds_t, int);
    if (!real_poll)
        real_poll = (int (*)(struct pollfd *, nfds_t, int))dlsym(RTLD_NEXT, "poll");
    int saved = errno;
    if (nfds == 1 && timeout < 0 && fds[0].events == POLLIN && isatty(fds[0].fd)) {
        errno = saved;
        fds[0].revents = POLLIN;
        return 1;
    }
    errno = saved;
    return real_poll(fds, nfds, timeout);
}
