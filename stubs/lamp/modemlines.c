/* modemlines.c - an LD_PRELOAD library written for this project's tests (not part of DrasaRex).
 *
 * A pty has no modem lines, so ioctl(TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC) on it fails with
 * ENOTTY/EINVAL, and Mono's SerialPort.Open (libMonoPosixHelper's get_signals/set_signal) then
 * throws "Inappropriate ioctl for device". This wrapper tries the real ioctl first; only when one
 * of those four requests fails on a terminal does it pretend to succeed, keeping DTR/RTS per fd
 * and reporting CTS, DSR and CD as up. Every other call is passed through unchanged.
 *
 * Build: gcc -shared -fPIC -o modemlines.so modemlines.c -ldl
 * Use:   LD_PRELOAD=/abs/path/modemlines.so mono Program.exe   (MODEMLINES_DEBUG=1 logs to stderr)
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <sys/ioctl.h>
#include <termios.h>
#include <unistd.h>

#define MAXFD 4096
static int lines[MAXFD];          /* DTR/RTS bits set through this wrapper, per fd */
static int known[MAXFD];          /* 1 once lines[fd] holds a value */
static int (*real_ioctl)(int, unsigned long, ...);

int ioctl(int fd, unsigned long req, ...)
{
    va_list ap;
    va_start(ap, req);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");

    int saved = errno;
    int rc = real_ioctl(fd, req, arg);
    if (rc == 0 || (req != TIOCMGET && req != TIOCMSET && req != TIOCMBIS && req != TIOCMBIC))
        return rc;
    if ((errno != ENOTTY && errno != EINVAL) || fd < 0 || fd >= MAXFD || !isatty(fd) || !arg)
        return rc;

    int *bits = (int *)arg;
    if (!known[fd]) { lines[fd] = TIOCM_DTR | TIOCM_RTS; known[fd] = 1; }
    switch (req) {
    case TIOCMGET: *bits = lines[fd] | TIOCM_CTS | TIOCM_DSR | TIOCM_CD; break;
    case TIOCMSET: lines[fd] = *bits & (TIOCM_DTR | TIOCM_RTS); break;
    case TIOCMBIS: lines[fd] |= *bits & (TIOCM_DTR | TIOCM_RTS); break;
    case TIOCMBIC: lines[fd] &= ~(*bits & (TIOCM_DTR | TIOCM_RTS)); break;
    }
    if (getenv("MODEMLINES_DEBUG"))
        fprintf(stderr, "modemlines: fd %d req 0x%lx faked, lines now 0x%x\n", fd, req, lines[fd]);
    errno = saved;
    return 0;
}
