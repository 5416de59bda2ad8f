/* Stand-in for the scanner's serial port COM2, with socat's pseudo-terminal pair (see start.sh).
   Preloaded (LD_PRELOAD) into the program's Mono process, it makes a pty act as a serial port:
   - open("COM2") opens the path in COM2_PORT (the pty end socat links) from any working directory,
     dropping what was sent while the port was closed, as a real port never received it;
   - the modem-control ioctls (TIOCMGET, TIOCMSET, TIOCMBIS, TIOCMBIC), which a pty refuses and
     Mono's SerialPort needs, succeed; TIOCMGET reports CTS, DSR and CD as a connected device would. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <fcntl.h>
#include <stdarg.h>
#include <stdlib.h>
#include <string.h>
#include <sys/ioctl.h>
#include <termios.h>

int open(const char *path, int flags, ...)
{
    static int (*real_open)(const char *, int, ...);
    const char *port = getenv("COM2_PORT");
    mode_t mode = 0;
    va_list ap;

    if (!real_open)
        real_open = (int (*)(const char *, int, ...))dlsym(RTLD_NEXT, "open");
    if (flags & (O_CREAT | O_TMPFILE)) {
        va_start(ap, flags);
        mode = va_arg(ap, mode_t);
        va_end(ap);
    }
    if (port && *port && strcmp(path, "COM2") == 0) {
        int fd = real_open(port, flags, mode);
        if (fd != -1)
            tcflush(fd, TCIFLUSH);
        return fd;
    }
    return real_open(path, flags, mode);
}

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    void *arg;
    va_list ap;
    int result;

    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    result = real_ioctl(fd, request, arg);
    if (result == -1 && (errno == ENOTTY || errno == EINVAL) &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET)
            *(int *)arg = TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
        return 0;
    }
    return result;
}
