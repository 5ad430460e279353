/* Stand-in for a USB serial adapter's modem lines: the XBee dongle's pseudo-terminal (made by
 * socat for the device stand-in) has no DTR/RTS/CTS lines, and Mono's SerialPort sets them on
 * Open. Loaded with LD_PRELOAD, this wraps ioctl so that the modem-line requests succeed on a
 * pty, with CTS, DSR and CD reported up. Every other request goes to libc unchanged. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, void *);
    va_list ap;
    void *arg;
    int ret;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    ret = real_ioctl(fd, request, arg);
    if (ret != 0 && (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET)
            *(int *)arg = TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
        ret = 0;
    }
    return ret;
}
