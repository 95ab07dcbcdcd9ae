/* Stand-in for a real RS-232 port's driver: an LD_PRELOAD library that lets Mono's
 * System.IO.Ports.SerialPort open a pseudo-terminal. A pty has no modem lines and no custom
 * baud divisor, so it answers those ioctls (TIOCMGET, TIOCMSET, TIOCMBIS, TIOCMBIC, TIOCGSERIAL,
 * TIOCSSERIAL) with ENOTTY and Open throws; here they succeed.
 * Build: gcc -shared -fPIC -o serialshim.so serialshim.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <string.h>
#include <sys/ioctl.h>
#include <linux/serial.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    void *arg;
    int rc;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    rc = real_ioctl(fd, request, arg);
    if (rc == -1 && errno == ENOTTY) {
        switch (request) {
        case TIOCMGET:
            *(int *)arg = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
            return 0;
        case TIOCGSERIAL:
            /* Mono divides baud_base by the rate, so it must not be 0. */
            memset(arg, 0, sizeof(struct serial_struct));
            ((struct serial_struct *)arg)->baud_base = 115200;
            return 0;
        case TIOCMBIS:
        case TIOCMBIC:
        case TIOCMSET:
        case TIOCSSERIAL:
            return 0;
        }
    }
    return rc;
}
