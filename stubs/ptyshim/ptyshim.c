/* ptyshim: lets Mono's SerialPort open a pseudo-terminal (such as socat's) on this kernel.
 * Mono 6.8's SerialPort.Open sets DTR and RTS with ioctl TIOCMGET/TIOCMSET; a pty has no modem
 * lines and the kernel answers ENOTTY, so Open throws "Inappropriate ioctl for device". Loaded
 * with LD_PRELOAD, this makes those modem-line ioctls succeed (doing nothing) when the device
 * refuses them with ENOTTY; every other ioctl is passed through unchanged.
 * Build: gcc -shared -fPIC -o /tmp/ptyshim.so stubs/ptyshim/ptyshim.c -ldl
 * Use:   LD_PRELOAD=/tmp/ptyshim.so mono ...  (the program and the controller stand-in) */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int r = real_ioctl(fd, request, arg);
    if (r == -1 && errno == ENOTTY &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET)
            *(int *)arg = 0;
        return 0;
    }
    return r;
}
