/* Stand-in for the USB I/O device's native DLL (DelcomDLL.dll), built for Linux so that Mono
   loads it as libDelcomDLL.so. No device is here: the attached devices are the serial numbers,
   separated by commas, in the environment variable DELCOM_DEVICES, read at each call (unset or
   empty: none). Each device has two 8-bit ports that start at 255 and keep their values for the
   whole run. It holds only the seven functions that src/DelcomDLL.vb declares.
   Build: gcc -shared -fPIC -o stubs/libDelcomDLL.so stubs/DelcomDLL.c */
#include <stdlib.h>
#include <string.h>

#define MAXDEVICES 16
#define SERIALSIZE 64

/* Every device opened in this run; a handle is its index plus one. */
static struct {
    char serial[SERIALSIZE];
    unsigned char port0, port1;
    int open;
} devices[MAXDEVICES];
static int known;

/* Copies the serial number of the n-th attached device (from 0) into serial; 0 where none is. */
static int attached(int n, char *serial, size_t size)
{
    const char *list = getenv("DELCOM_DEVICES");
    while (list && *list) {
        size_t length = strcspn(list, ",");
        if (length > 0 && n-- == 0) {
            if (length >= size) length = size - 1;
            memcpy(serial, list, length);
            serial[length] = '\0';
            return 1;
        }
        list += length;
        if (*list) list++;
    }
    return 0;
}

/* Nonzero for the handle of an open device. */
static int valid(int handle)
{
    return handle >= 1 && handle <= known && devices[handle - 1].open;
}

double DelcomGetDLLVersion(void)
{
    return 0.5;
}

int DelcomGetDLLDate(char *date)
{
    strcpy(date, __DATE__);
    return 0;
}

int DelcomGetNthDevice(int type, int n, char *serial)
{
    (void)type; /* the stand-in's devices are of every type */
    return attached(n, serial, 512);
}

int DelcomOpenDevice(const char *serial, int mode)
{
    char found[SERIALSIZE];
    int n, i;
    (void)mode;
    for (n = 0; attached(n, found, sizeof found); n++) {
        if (strcmp(found, serial) != 0) continue;
        for (i = 0; i < known && strcmp(devices[i].serial, serial) != 0; i++)
            ;
        if (i == known) {
            if (known == MAXDEVICES) return 0;
            strcpy(devices[i].serial, found);
            devices[i].port0 = devices[i].port1 = 255;
            known++;
        }
        devices[i].open = 1;
        return i + 1;
    }
    return 0;
}

int DelcomCloseDevice(int handle)
{
    if (!valid(handle)) return 1;
    devices[handle - 1].open = 0;
    return 0;
}

int DelcomReadPorts(int handle, unsigned char *port0, unsigned char *port1)
{
    if (!valid(handle)) return 1;
    *port0 = devices[handle - 1].port0;
    *port1 = devices[handle - 1].port1;
    return 0;
}

int DelcomWritePorts(int handle, unsigned char port0, unsigned char port1)
{
    if (!valid(handle)) return 1;
    devices[handle - 1].port0 = port0;
    devices[handle - 1].port1 = port1;
    return 0;
}
