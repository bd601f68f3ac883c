/* Stands in for the FTDI D2XX driver FTD2XX.DLL: one adapter per `COM<n>` link (to an existing
   pseudo-terminal) in the current folder. Loaded with LD_PRELOAD it also answers the modem-line
   ioctls that a pseudo-terminal refuses, and accepts parity / character size on it, so Mono's
   SerialPort can open it.
   Build: gcc -shared -fPIC -O2 -o libftd2xx.so ftd2xx.c -ldl */
#define _GNU_SOURCE
#include <dirent.h>
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <termios.h>

#define FT_OK 0
#define FT_INVALID_HANDLE 1
#define FT_DEVICE_NOT_FOUND 2
#define FT_LIST_NUMBER_ONLY 0x80000000u
#define FT_LIST_BY_INDEX 0x40000000u
#define FT_OPEN_BY_SERIAL_NUMBER 1
#define FT_OPEN_BY_DESCRIPTION 2
#define DESCRIPTION "FT232R USB UART"
#define MAXDEV 64

static int cmp(const void *a, const void *b) { return *(const int *)a - *(const int *)b; }

/* COM numbers of the plugged adapters, sorted; returns how many. */
static int scan(int *com)
{
    int n = 0;
    DIR *d = opendir(".");
    struct dirent *e;
    struct stat st;
    char *end;
    if (!d) return 0;
    while ((e = readdir(d)) && n < MAXDEV) {
        if (strncmp(e->d_name, "COM", 3) || !e->d_name[3]) continue;
        long v = strtol(e->d_name + 3, &end, 10);
        if (*end || lstat(e->d_name, &st) || !S_ISLNK(st.st_mode) || stat(e->d_name, &st)) continue;
        com[n++] = (int)v;
    }
    closedir(d);
    qsort(com, n, sizeof *com, cmp);
    return n;
}

/* COM number of adapter `index`, or -1 when there is none. */
static int com_of(int index)
{
    int com[MAXDEV], n = scan(com);
    return index >= 0 && index < n ? com[index] : -1;
}

int FT_ListDevices(void *arg1, void *arg2, unsigned int flags)
{
    int com[MAXDEV], n = scan(com);
    if (flags & FT_LIST_NUMBER_ONLY) {
        *(int *)arg1 = n;
        return FT_OK;
    }
    int index = (int)(intptr_t)arg1;
    if (!(flags & FT_LIST_BY_INDEX) || index < 0 || index >= n) return FT_DEVICE_NOT_FOUND;
    if (flags & FT_OPEN_BY_DESCRIPTION) strcpy(arg2, DESCRIPTION);
    else sprintf(arg2, "SIM%05d", com[index] % 100000);
    return FT_OK;
}

int FT_Open(int index, int *handle)
{
    if (com_of(index) < 0) return FT_DEVICE_NOT_FOUND;
    *handle = index + 1;
    return FT_OK;
}

int FT_OpenEx(const char *arg, int flags, int *handle)
{
    if (flags != FT_OPEN_BY_DESCRIPTION || strcmp(arg, DESCRIPTION)) return FT_DEVICE_NOT_FOUND;
    return FT_Open(0, handle);
}

static int check(int handle) { return com_of(handle - 1) < 0 ? FT_INVALID_HANDLE : FT_OK; }

int FT_Close(int handle) { return check(handle); }
int FT_ResetDevice(int handle) { return check(handle); }
int FT_Purge(int handle, int mask) { return check(handle); }
int FT_SetBaudRate(int handle, int baud) { return check(handle); }
int FT_SetDataCharacteristics(int handle, unsigned char bits, unsigned char stop, unsigned char parity) { return check(handle); }
int FT_SetFlowControl(int handle, unsigned short flow, unsigned char xon, unsigned char xoff) { return check(handle); }
int FT_SetBitMode(int handle, unsigned char mask, unsigned char mode) { return check(handle); }

int FT_GetComPortNumber(int handle, int *n)
{
    int c = com_of(handle - 1);
    if (c < 0) return FT_INVALID_HANDLE;
    *n = c;
    return FT_OK;
}

/* Modem lines of a pseudo-terminal: remember what was set, report DSR/CTS/CD as present. */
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
    if (r >= 0 || (errno != ENOTTY && errno != EINVAL) || fd < 0 || fd >= 1024) return r;
    int *bits = arg, *l = &lines[fd];
    switch (request) {
    case TIOCMGET: *bits = *l | TIOCM_DSR | TIOCM_CTS | TIOCM_CD; return 0;
    case TIOCMSET: *l = *bits; return 0;
    case TIOCMBIS: *l |= *bits; return 0;
    case TIOCMBIC: *l &= ~*bits; return 0;
    }
    return r;
}

/* A pseudo-terminal keeps no parity: glibc reads the settings back and fails with EINVAL. */
int tcsetattr(int fd, int act, const struct termios *t)
{
    static int (*real)(int, int, const struct termios *);
    if (!real) real = (int (*)(int, int, const struct termios *))dlsym(RTLD_NEXT, "tcsetattr");
    int r = real(fd, act, t);
    return r && errno == EINVAL ? 0 : r;
}
