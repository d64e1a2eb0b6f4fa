/* Stand-in for a UART's modem lines on a pseudo-terminal (LD_PRELOAD).
   Mono's SerialPort sets DTR and RTS with ioctl when it opens a port; a pty refuses those
   requests. Where the real ioctl refuses TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC, this answers
   as a UART would, keeping the lines' state per descriptor. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <termios.h>

static int lines[1024];

int ioctl(int fd, unsigned long request, ...)
{
	static int (*real)(int, unsigned long, ...);
	va_list ap;
	va_start(ap, request);
	void *arg = va_arg(ap, void *);
	va_end(ap);
	if (!real) real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
	int r = real(fd, request, arg);
	if (r == 0 || fd < 0 || fd >= 1024 || (errno != ENOTTY && errno != EINVAL)) return r;
	int *bits = (int *)arg;
	switch (request) {
	case TIOCMGET: *bits = lines[fd] | TIOCM_CTS | TIOCM_DSR | TIOCM_CD; return 0;
	case TIOCMSET: lines[fd] = *bits; return 0;
	case TIOCMBIS: lines[fd] |= *bits; return 0;
	case TIOCMBIC: lines[fd] &= ~*bits; return 0;
	}
	return r;
}
