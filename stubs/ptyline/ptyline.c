/* Stand-in for a serial port's modem-control lines (DTR, RTS, CTS, DSR, CD), which a pseudo-terminal
 * lacks. Loaded with LD_PRELOAD into the program, it makes ioctl TIOCMGET, TIOCMSET, TIOCMBIS and
 * TIOCMBIC succeed on a terminal whose driver refuses them (a pty answers ENOTTY or EINVAL), keeping
 * the lines' state itself: Mono 6.8's SerialPort.Open with DtrEnable = True then works on a pty.
 * Every other request, and these on other files, go to the real ioctl.
 * Build: gcc -shared -fPIC -o ptyline.so ptyline.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <unistd.h>

static int lines = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CD;

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    void *arg;
    int result, saved;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    result = real_ioctl(fd, request, arg);
    saved = errno;
    if (result == -1 && (saved == ENOTTY || saved == EINVAL) && isatty(fd)) {
        switch (request) {
        case TIOCMGET: *(int *)arg = lines; return 0;
        case TIOCMSET: lines = *(int *)arg; return 0;
        case TIOCMBIS: lines |= *(int *)arg; return 0;
        case TIOCMBIC: lines &= ~*(int *)arg; return 0;
        }
    }
    errno = saved;
    return result;
}
