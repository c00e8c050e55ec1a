/* pty modem-line shim (device stand-in, not part of QuateNex): LD_PRELOAD library that answers the
 * modem-line ioctls Mono uses (TIOCMGET/TIOCMSET) on a pseudo-terminal, which refuses them,
 * as a serial port with its lines up would, so Mono's SerialPort.Open works on socat's pty.
 * Build: gcc -shared -fPIC -o ptyshim.so ptyshim.c -ldl      Use: LD_PRELOAD=/path/ptyshim.so mono ... */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <stdlib.h>
#include <sys/ioctl.h>
#include <termios.h>
#include <unistd.h>

int ioctl(int fd, unsigned long req, ...)
{
    static int (*real)(int, unsigned long, ...);
    static int lines = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
    va_list ap;
    void *arg;
    int r;
    if (!real) real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    va_start(ap, req);
    arg = va_arg(ap, void *);
    va_end(ap);
    r = real(fd, req, arg);
    if (r == -1 && (errno == ENOTTY || errno == EINVAL) && arg &&
        (req == TIOCMGET || req == TIOCMSET) && isatty(fd)) {
        if (req == TIOCMGET) *(int *)arg = lines;
        else lines = *(int *)arg | TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
        return 0;
    }
    return r;
}
