/* Stands in for the modem lines a real serial port has: an LD_PRELOAD shim that answers the
   modem-line ioctls (TIOCMBIS, TIOCMBIC, TIOCMSET, TIOCMGET) with success on a pseudo-terminal,
   so Mono's SerialPort.Open (libMonoPosixHelper sets DTR/RTS) works on the socat line.
   Build: gcc -shared -fPIC -o ptyshim.so ptyshim.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <termios.h>
#include <unistd.h>

int ioctl(int fd, unsigned long req, ...)
{
    static int (*real)(int, unsigned long, ...);
    va_list ap; va_start(ap, req); void *arg = va_arg(ap, void *); va_end(ap);
    if (!real) real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int r = real(fd, req, arg);
    if (r == -1 && (req == TIOCMBIS || req == TIOCMBIC || req == TIOCMSET || req == TIOCMGET) && isatty(fd)) {
        if (req == TIOCMGET) *(int *)arg = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
        return 0;
    }
    return r;
}
