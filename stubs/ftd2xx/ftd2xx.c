/*
 * Stand-in for the FTDI D2XX driver (FTD2XX.DLL) of the USB adapter that receives the unit's
 * visible-light (VLC) frames, with only the calls the program declares (moduleCommVlc.vb).
 * Mono loads "FTD2XX.DLL" as libFTD2XX.DLL.so from the program's folder.
 *
 * There is one device when the path in FTD2XX_DEVICE exists (a pseudo-terminal that the unit
 * stand-in writes its frames to, see stubs/unit-link.sh), none otherwise. Its serial number and
 * description are FTD2XX_SERIAL and FTD2XX_DESCRIPTION. The bytes received on the path are what
 * FT_GetQueueStatus counts and FT_Read returns; a pseudo-terminal has no line settings, so the
 * baud rate, data characteristics, flow control, RTS and DTR calls only check the handle.
 */
#include <fcntl.h>
#include <poll.h>
#include <stdint.h>
#include <stdlib.h>
#include <string.h>
#include <sys/ioctl.h>
#include <termios.h>
#include <unistd.h>

#define FT_OK 0
#define FT_INVALID_HANDLE 1
#define FT_DEVICE_NOT_FOUND 2
#define FT_IO_ERROR 4
#define FT_INVALID_PARAMETER 6

#define FT_OPEN_BY_SERIAL_NUMBER 1
#define FT_OPEN_BY_DESCRIPTION 2
#define FT_LIST_NUMBER_ONLY 0x80000000u
#define FT_LIST_BY_INDEX 0x40000000u
#define FT_PURGE_RX 1
#define FT_PURGE_TX 2

/* The handle is the open descriptor plus one, so that no open device is handle 0; mine[] marks
 * the descriptors this driver opened, so that a stale handle never reaches another file. */
#define FD(h) ((int)(intptr_t)(h) - 1)
#define MAX_FD 1024
static char mine[MAX_FD];

static const char *env(const char *name)
{
    const char *v = getenv(name);
    return v ? v : "";
}

static int present(void)
{
    const char *path = getenv("FTD2XX_DEVICE");
    return path && *path && access(path, F_OK) == 0;
}

static int valid(void *h)
{
    return FD(h) >= 0 && FD(h) < MAX_FD && mine[FD(h)];
}

/* FT_LIST_NUMBER_ONLY: the count into *arg1. FT_LIST_BY_INDEX: the serial number or the
 * description of device (index) arg1 into the buffer arg2. */
int FT_ListDevices(void *arg1, void *arg2, unsigned int flags)
{
    if (flags & FT_LIST_NUMBER_ONLY) {
        *(unsigned int *)arg1 = present();
        return FT_OK;
    }
    if (flags & FT_LIST_BY_INDEX) {
        if ((unsigned int)(uintptr_t)arg1 != 0 || !present()) return FT_DEVICE_NOT_FOUND;
        strcpy((char *)arg2, env(flags & FT_OPEN_BY_DESCRIPTION ? "FTD2XX_DESCRIPTION" : "FTD2XX_SERIAL"));
        return FT_OK;
    }
    return FT_INVALID_PARAMETER;
}

int FT_OpenEx(const char *arg, unsigned int flags, void **handle)
{
    const char *want = env(flags == FT_OPEN_BY_DESCRIPTION ? "FTD2XX_DESCRIPTION" : "FTD2XX_SERIAL");
    int fd;
    struct termios t;
    if (!present() || !arg || strcmp(arg, want) != 0) return FT_DEVICE_NOT_FOUND;
    fd = open(getenv("FTD2XX_DEVICE"), O_RDWR | O_NOCTTY);
    if (fd < 0) return FT_DEVICE_NOT_FOUND;
    if (fd >= MAX_FD) { close(fd); return FT_DEVICE_NOT_FOUND; }
    if (tcgetattr(fd, &t) == 0) {
        cfmakeraw(&t);
        tcsetattr(fd, TCSANOW, &t);
    }
    mine[fd] = 1;
    *handle = (void *)(intptr_t)(fd + 1);
    return FT_OK;
}

int FT_Close(void *h)
{
    if (!valid(h)) return FT_INVALID_HANDLE;
    mine[FD(h)] = 0;
    close(FD(h));
    return FT_OK;
}

int FT_Purge(void *h, unsigned int mask)
{
    if (!valid(h)) return FT_INVALID_HANDLE;
    if (mask & FT_PURGE_RX) tcflush(FD(h), TCIFLUSH);
    if (mask & FT_PURGE_TX) tcflush(FD(h), TCOFLUSH);
    return FT_OK;
}

int FT_GetQueueStatus(void *h, unsigned int *rx)
{
    int n = 0;
    if (!valid(h)) return FT_INVALID_HANDLE;
    if (ioctl(FD(h), FIONREAD, &n) != 0) return FT_IO_ERROR;
    *rx = (unsigned int)n;
    return FT_OK;
}

/* Waits up to a second for each further byte, as the driver waits for the count asked for. */
int FT_Read(void *h, unsigned char *buf, unsigned int count, unsigned int *got)
{
    struct pollfd p;
    ssize_t n;
    if (!valid(h)) return FT_INVALID_HANDLE;
    *got = 0;
    p.fd = FD(h);
    p.events = POLLIN;
    while (*got < count && poll(&p, 1, 1000) == 1) {
        n = read(p.fd, buf + *got, count - *got);
        if (n <= 0) return FT_IO_ERROR;
        *got += (unsigned int)n;
    }
    return FT_OK;
}

int FT_ResetDevice(void *h) { return valid(h) ? FT_OK : FT_INVALID_HANDLE; }
int FT_SetBaudRate(void *h, unsigned int baud) { (void)baud; return valid(h) ? FT_OK : FT_INVALID_HANDLE; }
int FT_SetDataCharacteristics(void *h, unsigned char bits, unsigned char stop, unsigned char parity)
{
    (void)bits; (void)stop; (void)parity;
    return valid(h) ? FT_OK : FT_INVALID_HANDLE;
}
int FT_SetFlowControl(void *h, unsigned short flow, unsigned char xon, unsigned char xoff)
{
    (void)flow; (void)xon; (void)xoff;
    return valid(h) ? FT_OK : FT_INVALID_HANDLE;
}
int FT_SetRts(void *h) { return valid(h) ? FT_OK : FT_INVALID_HANDLE; }
int FT_SetDtr(void *h) { return valid(h) ? FT_OK : FT_INVALID_HANDLE; }
