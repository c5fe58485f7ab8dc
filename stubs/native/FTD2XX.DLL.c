/* Stand-in for FTDI's FTD2XX.DLL (the XPV6+ unit's USB-to-serial bridge), which Mono loads here as
   libFTD2XX.DLL.so. FT_Open opens the serial device named by the environment variable
   FTD2XX_DEVICE (the device stand-in's pty); with it unset or the device absent it answers
   FT_DEVICE_NOT_FOUND. Only the calls USBModule makes are here.
   FT_Write takes the command's raw bytes. Mono passes FT_Read's ByVal String buffer as UTF-8 and
   copies it back, so read bytes travel as the characters Windows' ANSI code page (1252) gives
   them: FT_Read writes each byte as its character, and FT_GetQueueStatus reports the UTF-8 size
   of what waits, so the buffer USB_read makes holds it. Mono decodes the copied-back buffer for
   as many bytes as the string had characters. */
#include <errno.h>
#include <fcntl.h>
#include <stdlib.h>
#include <string.h>
#include <sys/ioctl.h>
#include <termios.h>
#include <time.h>
#include <unistd.h>

enum { FT_OK, FT_INVALID_HANDLE, FT_DEVICE_NOT_FOUND, FT_DEVICE_NOT_OPENED, FT_IO_ERROR };
#define HANDLE 1

static int fd = -1;
static int read_timeout_ms;
static unsigned char waiting[4096];
static int nwaiting;

/* Code page 1252's characters for bytes 0x80 to 0x9F; the five it leaves out keep their code. */
static const unsigned short cp1252[32] = {
    0x20AC, 0x0081, 0x201A, 0x0192, 0x201E, 0x2026, 0x2020, 0x2021, 0x02C6, 0x2030, 0x0160,
    0x2039, 0x0152, 0x008D, 0x017D, 0x008F, 0x0090, 0x2018, 0x2019, 0x201C, 0x201D, 0x2022,
    0x2013, 0x2014, 0x02DC, 0x2122, 0x0161, 0x203A, 0x0153, 0x009D, 0x017E, 0x0178};

static unsigned int char_of(unsigned char b) { return b >= 0x80 && b < 0xA0 ? cp1252[b - 0x80] : b; }

static int utf8_size(unsigned int c) { return c < 0x80 ? 1 : c < 0x800 ? 2 : 3; }

static int put_utf8(unsigned int c, char *out)
{
    if (c < 0x80) { out[0] = (char)c; return 1; }
    if (c < 0x800) { out[0] = (char)(0xC0 | c >> 6); out[1] = (char)(0x80 | (c & 0x3F)); return 2; }
    out[0] = (char)(0xE0 | c >> 12); out[1] = (char)(0x80 | ((c >> 6) & 0x3F)); out[2] = (char)(0x80 | (c & 0x3F));
    return 3;
}

/* Moves what the device has sent into the waiting bytes. */
static void gather(void)
{
    ssize_t n = read(fd, waiting + nwaiting, sizeof waiting - nwaiting);
    if (n > 0) nwaiting += n;
}

static int waiting_size(void)
{
    int i, size = 0;
    for (i = 0; i < nwaiting; i++) size += utf8_size(char_of(waiting[i]));
    return size;
}

static int modem_line(int h, unsigned long request, int line)
{
    if (h != HANDLE || fd < 0) return FT_INVALID_HANDLE;
    return ioctl(fd, request, &line) < 0 ? FT_IO_ERROR : FT_OK;
}

int FT_Open(short device, int *handle)
{
    const char *name = getenv("FTD2XX_DEVICE");
    struct termios tio;
    if (device != 0 || !name || (fd = open(name, O_RDWR | O_NOCTTY | O_NONBLOCK)) < 0) return FT_DEVICE_NOT_FOUND;
    if (tcgetattr(fd, &tio) == 0) { cfmakeraw(&tio); tcsetattr(fd, TCSANOW, &tio); }
    nwaiting = 0;
    *handle = HANDLE;
    return FT_OK;
}

int FT_Close(int h)
{
    if (h != HANDLE || fd < 0) return FT_INVALID_HANDLE;
    close(fd);
    fd = -1;
    return FT_OK;
}

int FT_GetStatus(int h, int *rx, int *tx, int *events)
{
    if (h != HANDLE || fd < 0) return FT_INVALID_HANDLE;
    gather();
    *rx = waiting_size();
    *tx = 0;
    *events = 0;
    return FT_OK;
}

int FT_GetQueueStatus(int h, int *rx)
{
    int tx, events;
    return FT_GetStatus(h, rx, &tx, &events);
}

int FT_Write(int h, const unsigned char *buffer, int count, int *written)
{
    if (h != HANDLE || fd < 0) return FT_INVALID_HANDLE;
    if (write(fd, buffer, count) != count) return FT_IO_ERROR;
    *written = count;
    return FT_OK;
}

/* Waits up to the read timeout for size bytes' worth of characters, then writes as many
   characters as fit into size bytes; *read gives how many characters that was. */
int FT_Read(int h, char *buffer, int size, int *read)
{
    struct timespec start, now, pause = {0, 5000000};
    int used = 0, taken = 0;
    if (h != HANDLE || fd < 0) return FT_INVALID_HANDLE;
    clock_gettime(CLOCK_MONOTONIC, &start);
    for (;;) {
        gather();
        clock_gettime(CLOCK_MONOTONIC, &now);
        if (waiting_size() >= size ||
            (now.tv_sec - start.tv_sec) * 1000 + (now.tv_nsec - start.tv_nsec) / 1000000 >= read_timeout_ms) break;
        nanosleep(&pause, NULL);
    }
    while (taken < nwaiting && used + utf8_size(char_of(waiting[taken])) <= size)
        used += put_utf8(char_of(waiting[taken++]), buffer + used);
    memmove(waiting, waiting + taken, nwaiting - taken);
    nwaiting -= taken;
    *read = taken;
    return FT_OK;
}

int FT_Purge(int h, int mask)
{
    if (h != HANDLE || fd < 0) return FT_INVALID_HANDLE;
    if (mask & 1) { tcflush(fd, TCIFLUSH); gather(); nwaiting = 0; }
    if (mask & 2) tcflush(fd, TCOFLUSH);
    return FT_OK;
}

int FT_SetBaudRate(int h, int rate)
{
    struct termios tio;
    if (h != HANDLE || fd < 0) return FT_INVALID_HANDLE;
    if (tcgetattr(fd, &tio) < 0) return FT_IO_ERROR;
    cfsetspeed(&tio, rate == 115200 ? B115200 : rate == 57600 ? B57600 : rate == 38400 ? B38400 : rate == 19200 ? B19200 : B9600);
    return tcsetattr(fd, TCSANOW, &tio) < 0 ? FT_IO_ERROR : FT_OK;
}

/* The divisor FTDI chips take: 3000000 / divisor baud. */
int FT_SetDivisor(int h, short divisor) { return FT_SetBaudRate(h, divisor > 0 ? 3000000 / divisor : 9600); }

int FT_SetDataCharacteristics(int h, unsigned char bits, unsigned char stop, unsigned char parity)
{
    struct termios tio;
    if (h != HANDLE || fd < 0) return FT_INVALID_HANDLE;
    if (tcgetattr(fd, &tio) < 0) return FT_IO_ERROR;
    tio.c_cflag = (tio.c_cflag & ~(CSIZE | CSTOPB | PARENB | PARODD)) | (bits == 7 ? CS7 : CS8) | (stop == 2 ? CSTOPB : 0) |
                  (parity == 1 ? PARENB | PARODD : parity == 2 ? PARENB : 0);
    return tcsetattr(fd, TCSANOW, &tio) < 0 ? FT_IO_ERROR : FT_OK;
}

int FT_SetFlowControl(int h, short flow, unsigned char xon, unsigned char xoff)
{
    struct termios tio;
    if (h != HANDLE || fd < 0) return FT_INVALID_HANDLE;
    if (tcgetattr(fd, &tio) < 0) return FT_IO_ERROR;
    tio.c_cflag = (tio.c_cflag & ~CRTSCTS) | (flow == 0x100 ? CRTSCTS : 0);
    tio.c_iflag = (tio.c_iflag & ~(IXON | IXOFF)) | (flow == 0x400 ? IXON | IXOFF : 0);
    tio.c_cc[VSTART] = xon;
    tio.c_cc[VSTOP] = xoff;
    return tcsetattr(fd, TCSANOW, &tio) < 0 ? FT_IO_ERROR : FT_OK;
}

int FT_SetTimeouts(int h, int read_ms, int write_ms)
{
    if (h != HANDLE || fd < 0) return FT_INVALID_HANDLE;
    read_timeout_ms = read_ms;
    return FT_OK;
}

/* A serial device has no USB latency timer or transfer sizes: taken and kept by the bridge. */
int FT_SetLatencyTimer(int h, unsigned char ms) { return h == HANDLE && fd >= 0 ? FT_OK : FT_INVALID_HANDLE; }
int FT_SetUSBParameters(int h, int in_size, int out_size) { return h == HANDLE && fd >= 0 ? FT_OK : FT_INVALID_HANDLE; }

int FT_SetDtr(int h) { return modem_line(h, TIOCMBIS, TIOCM_DTR); }
int FT_ClrDtr(int h) { return modem_line(h, TIOCMBIC, TIOCM_DTR); }
