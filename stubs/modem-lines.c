/* Part of the stand-in for the device on the serial line. Preloaded into the program
   (LD_PRELOAD), it answers the modem-line calls that Mono's SerialPort makes on opening a port,
   which a pseudo-terminal refuses with ENOTTY, keeping the lines' bits in a variable. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <unistd.h>

static int lines;

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real)
        real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int r = real(fd, request, arg);
    if (r < 0 && errno == ENOTTY && isatty(fd)) {
        if (request == TIOCMGET) { *(int *)arg = lines; return 0; }
        if (request == TIOCMSET) { lines = *(int *)arg; return 0; }
    }
    return r;
}
