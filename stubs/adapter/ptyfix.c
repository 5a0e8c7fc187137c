/* Stand-in helper for the diagnosis adapter's serial port: an LD_PRELOAD library that lets
 * Mono's SerialPort open a pseudo-terminal (the socat pty pair that stands in for the ELM-type
 * OBD adapter). Mono sets DTR/RTS through modem-line ioctls that ptys refuse with ENOTTY
 * ("Inappropriate ioctl for device"); here those calls succeed and do nothing.
 * It also makes open() of the ports named in ZENROVEX_HIDE_PORTS (colon-separated; run.sh names
 * the machine's own /dev/ttyS* ports, here the VM's console) fail with EBUSY: Mono's
 * SerialPort.ReadExisting blocks for ever on a port that stays silent (it reads BytesToRead = 0
 * bytes with the infinite ReadTimeout), so generale.cercaseriale would hang on them, where on
 * Windows it gets "" and moves on. A busy port is skipped by the program's own Catch.
 * Built by stubs/run.sh: gcc -shared -fPIC -o ptyfix.so ptyfix.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <fcntl.h>
#include <string.h>
#include <stdlib.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...) = 0;
    va_list ap;
    void *arg;
    int r;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    r = real_ioctl(fd, request, arg);
    if (r == -1 && (errno == ENOTTY || errno == EINVAL) &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET && arg)
            *(int *)arg = 0;
        errno = 0;
        return 0;
    }
    return r;
}

/* 1 when path is one of the colon-separated names in ZENROVEX_HIDE_PORTS. */
static int hidden(const char *path)
{
    const char *list = getenv("ZENROVEX_HIDE_PORTS");
    size_t n = strlen(path);
    while (list && *list) {
        const char *end = strchr(list, ':');
        size_t len = end ? (size_t)(end - list) : strlen(list);
        if (len == n && strncmp(list, path, n) == 0)
            return 1;
        list = end ? end + 1 : 0;
    }
    return 0;
}

static int open_with(const char *name, const char *path, int flags, va_list ap)
{
    int (*real_open)(const char *, int, ...) = (int (*)(const char *, int, ...))dlsym(RTLD_NEXT, name);
    mode_t mode = (flags & (O_CREAT | O_TMPFILE)) ? va_arg(ap, mode_t) : 0;
    if (path && hidden(path)) {
        errno = EBUSY;
        return -1;
    }
    return real_open(path, flags, mode);
}

int open(const char *path, int flags, ...)
{
    va_list ap;
    int r;
    va_start(ap, flags);
    r = open_with("open", path, flags, ap);
    va_end(ap);
    return r;
}

int open64(const char *path, int flags, ...)
{
    va_list ap;
    int r;
    va_start(ap, flags);
    r = open_with("open64", path, flags, ap);
    va_end(ap);
    return r;
}
