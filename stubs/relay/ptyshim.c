/*
 * ptyshim.c - STAND-IN helper, not part of the program.
 *
 * LD_PRELOAD shim so that Mono's System.IO.Ports.SerialPort can open the
 * pseudo-terminal made by the relay box stand-in (relay-box.sh).
 *
 * 1. ioctl(): a pty has no modem-control lines, so the TIOCM* ioctls that
 *    Mono issues on Open fail with ENOTTY ("Inappropriate ioctl for device").
 *    Such a failure of TIOCMGET (answered as "no lines set"), TIOCMSET,
 *    TIOCMBIS or TIOCMBIC becomes success; every other call is unchanged.
 * 2. open()/open64(): when a pty slave (/dev/pts/N) is opened, its input
 *    queue is emptied, as a freshly opened real port starts empty.  Without
 *    this, echoes the stand-in sent after the program's last Close would
 *    still be waiting at the next Open.  Other files are not touched.
 *
 * Build: gcc -shared -fPIC -o ptyshim.so ptyshim.c -ldl
 * Use:   LD_PRELOAD=/work/main/stubs/relay/ptyshim.so mono Program.exe
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <fcntl.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>
#include <termios.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    void *arg;
    int rc;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);

    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    rc = real_ioctl(fd, request, arg);
    if (rc == -1 && errno == ENOTTY) {
        switch (request) {
        case TIOCMGET:
            if (arg)
                *(int *)arg = 0;
            return 0;
        case TIOCMSET:
        case TIOCMBIS:
        case TIOCMBIC:
            return 0;
        }
    }
    return rc;
}

static int flush_if_pty_slave(int fd)
{
    struct stat st;
    int saved = errno;

    /* Unix98 pty slaves have character-device majors 136..143. */
    if (fd >= 0 && fstat(fd, &st) == 0 && S_ISCHR(st.st_mode)
        && major(st.st_rdev) >= 136 && major(st.st_rdev) <= 143)
        tcflush(fd, TCIFLUSH);
    errno = saved;
    return fd;
}

#define WRAP_OPEN(name)                                                  \
int name(const char *path, int flags, ...)                               \
{                                                                        \
    static int (*real)(const char *, int, ...);                          \
    mode_t mode = 0;                                                     \
    if (flags & (O_CREAT | O_TMPFILE)) {                                 \
        va_list ap;                                                      \
        va_start(ap, flags);                                             \
        mode = va_arg(ap, mode_t);                                       \
        va_end(ap);                                                      \
    }                                                                    \
    if (!real)                                                           \
        real = (int (*)(const char *, int, ...))dlsym(RTLD_NEXT, #name); \
    return flush_if_pty_slave(real(path, flags, mode));                  \
}
WRAP_OPEN(open)
WRAP_OPEN(open64)
