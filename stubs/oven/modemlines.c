/*
 * Stands in for the modem lines (DTR, RTS, CTS, DSR, CD) of a serial port, for a pty that has none.
 * Loaded with LD_PRELOAD into a Mono program (LanreTec, the tests): Mono's SerialPort sets DTR and
 * RTS on Open and reads CTS for CtsHolding through TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC, which a pty
 * refuses. Where the real ioctl refuses one of these on a terminal, the lines are kept here: they
 * start with the device's lines up (CTS, DSR, CD) and take what the program sets.
 * Build (build.sh): gcc -shared -fPIC -Wall -O2 -o stubs/bin/libmodemlines.so stubs/oven/modemlines.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <unistd.h>

static int lines = TIOCM_CTS | TIOCM_DSR | TIOCM_CAR;

int ioctl(int fd, unsigned long request, ...)
{
	static int (*real_ioctl)(int, unsigned long, ...);
	va_list ap;
	va_start(ap, request);
	void *arg = va_arg(ap, void *);
	va_end(ap);
	if (!real_ioctl)
		real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
	int result = real_ioctl(fd, request, arg);
	int error = errno;
	/* Only the four line requests, checked before isatty, whose own ioctl would come back here. */
	if (result != -1 || (error != ENOTTY && error != EINVAL) || (request != TIOCMGET &&
	    request != TIOCMSET && request != TIOCMBIS && request != TIOCMBIC) || !isatty(fd)) {
		errno = error;
		return result;
	}
	int *value = arg;
	switch (request) {
	case TIOCMGET: *value = lines; return 0;
	case TIOCMSET: lines = *value; return 0;
	case TIOCMBIS: lines |= *value; return 0;
	case TIOCMBIC: lines &= ~*value; return 0;
	}
	return result;
}
