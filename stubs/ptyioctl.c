/* Stand-in helper, not part of DVProbe: an LD_PRELOAD library that lets Mono's SerialPort open a
 * pseudo-terminal, the stand-in for the modulator's serial port on machines without one.
 * It is C, not Visual Basic, because it must replace the C library's ioctl inside the process:
 * SerialPort.Open sets the modem lines with TIOCMGET/TIOCMSET, which a pty refuses with ENOTTY.
 * Those two requests then succeed, TIOCMGET reporting no lines set; all else goes to the real ioctl. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list args;
    void *arg;
    int result;

    va_start(args, request);
    arg = va_arg(args, void *);
    va_end(args);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    result = real_ioctl(fd, request, arg);
    if (result == -1 && errno == ENOTTY && (request == TIOCMGET || request == TIOCMSET)) {
        if (request == TIOCMGET)
            *(int *)arg = 0;
        return 0;
    }
    return result;
}
