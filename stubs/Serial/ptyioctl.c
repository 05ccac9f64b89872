/*
 * Stand-in for the modem-control lines of a serial cable, for two linked pseudo-terminals.
 * Mono's SerialPort sets and reads DTR and RTS when it opens a port; a pseudo-terminal has no
 * such lines and refuses those calls with ENOTTY ("Inappropriate ioctl for device"). Loaded
 * with LD_PRELOAD, this ioctl passes every call to the real one and answers TIOCMGET, TIOCMSET,
 * TIOCMBIS and TIOCMBIC with success where the real call fails with ENOTTY.
 * Built with the instrument stand-in (stubs/Instrument/Instrument.vbproj) into bin/ptyioctl.so.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <stddef.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, void *);
    va_list args;
    void *arg;
    int result;

    va_start(args, request);
    arg = va_arg(args, void *);
    va_end(args);
    if (real_ioctl == NULL)
        real_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    result = real_ioctl(fd, request, arg);
    if (result == -1 && errno == ENOTTY &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        /* The lines read back as a cable with its other end ready. */
        if (request == TIOCMGET && arg != NULL)
            *(int *)arg = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
        return 0;
    }
    return result;
}
