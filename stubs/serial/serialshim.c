/*
 * serialshim.c - stands in for the modem-line part of a USB serial driver.
 *
 * The device stand-in (stubs/ppb-device) serves the program on a pseudo-terminal. A real
 * USB serial port accepts the modem-line ioctls that Mono's SerialPort.Open and avrdude's
 * board reset use (TIOCMBIS, TIOCMBIC, TIOCMGET, TIOCMSET: DTR and RTS); a pseudo-terminal
 * refuses them with ENOTTY or EINVAL. Preloaded with LD_PRELOAD, this library lets exactly
 * those four requests succeed on a terminal that refuses them, keeping the line state per
 * file descriptor, and passes every other call through to the C library unchanged.
 *
 * Build: gcc -shared -fPIC -O2 -o libserialshim.so serialshim.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <termios.h>
#include <unistd.h>

#define SHIM_MAXFD 4096

static int (*real_ioctl)(int, unsigned long, ...);
/* Modem-line bits per descriptor; 0 in lines_set means "not touched yet". */
static int lines[SHIM_MAXFD];
static unsigned char lines_set[SHIM_MAXFD];

static int default_lines(void)
{
    /* Lines up and the other side present, as on an open USB serial adapter. */
    return TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CAR;
}

static int *line_state(int fd)
{
    if (fd < 0 || fd >= SHIM_MAXFD)
        return 0;
    if (!lines_set[fd]) {
        lines[fd] = default_lines();
        lines_set[fd] = 1;
    }
    return &lines[fd];
}

int ioctl(int fd, unsigned long request, ...)
{
    va_list ap;
    void *arg;
    int rc, saved;
    int *state;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);

    if (!real_ioctl) {
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
        if (!real_ioctl) {
            errno = ENOSYS;
            return -1;
        }
    }

    rc = real_ioctl(fd, request, arg);
    if (rc != -1)
        return rc;
    if (request != TIOCMBIS && request != TIOCMBIC && request != TIOCMGET && request != TIOCMSET)
        return rc;

    saved = errno;
    if ((saved != ENOTTY && saved != EINVAL) || !isatty(fd) || !(state = line_state(fd))) {
        errno = saved;
        return rc;
    }
    if (!arg) {
        errno = EFAULT;
        return -1;
    }

    switch (request) {
    case TIOCMGET:
        *(int *)arg = *state;
        break;
    case TIOCMSET:
        *state = *(const int *)arg;
        break;
    case TIOCMBIS:
        *state |= *(const int *)arg;
        break;
    case TIOCMBIC:
        *state &= ~*(const int *)arg;
        break;
    }
    errno = saved;
    return 0;
}
