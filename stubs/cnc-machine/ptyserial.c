/* Stand-in for the modem-control lines (DTR, RTS, CTS, DSR, CD) of a real serial port, which the
 * machine stand-in's pseudo-terminal lacks: Mono's SerialPort sets DTR on every Open, Linux answers
 * ENOTTY for a pseudo-terminal and Open fails. Preloaded (LD_PRELOAD=stubs/cnc-machine/bin/ptyserial.so),
 * a device without lines reports CTS, DSR and CD up and takes line changes without error. */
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
    if (!real) real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int r = real(fd, request, arg);
    if (r == -1 && errno == ENOTTY && (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET) *(int *)arg = TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
        return 0;
    }
    return r;
}
