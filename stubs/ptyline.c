/* Stand-in for a USB serial line's modem signals, for running the program and its tests against
 * the board stand-in (stubs/Device) over a pseudo-terminal. Mono's SerialPort.Open sets DTR and
 * RTS through the TIOCMGET and TIOCMSET ioctls, which a pty refuses with ENOTTY. Loaded ahead of
 * libc with LD_PRELOAD, this ioctl answers those two requests on a pty as a line with no modem
 * signals and passes every other call on to libc. A pty has no parity either: it drops PARENB from
 * the settings asked for, and libc's tcsetattr then fails with EINVAL when nothing else changes, as
 * when the port is opened again with the same settings. Its tcsetattr asks a pty for the settings
 * without PARENB.
 * Build: gcc -shared -fPIC -o stubs/ptyline.so stubs/ptyline.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>
#include <termios.h>

/* Unix98 pty slaves (/dev/pts/N) have majors 136 to 143. */
static int is_pty(int fd)
{
    struct stat st;
    return fstat(fd, &st) == 0 && S_ISCHR(st.st_mode) && major(st.st_rdev) >= 136 && major(st.st_rdev) <= 143;
}

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    void *arg;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if ((request == TIOCMGET || request == TIOCMSET) && is_pty(fd)) {
        if (request == TIOCMGET)
            *(int *)arg = 0;
        return 0;
    }
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    return real_ioctl(fd, request, arg);
}

int tcsetattr(int fd, int actions, const struct termios *settings)
{
    static int (*real_tcsetattr)(int, int, const struct termios *);
    struct termios asked = *settings;

    if (is_pty(fd))
        asked.c_cflag &= ~PARENB;
    if (!real_tcsetattr)
        real_tcsetattr = (int (*)(int, int, const struct termios *))dlsym(RTLD_NEXT, "tcsetattr");
    return real_tcsetattr(fd, actions, &asked);
}
