/*
 * Stand-in for the foot pedal: the modem status lines that a serial port has and a Linux
 * pseudo-terminal lacks. It is preloaded (LD_PRELOAD) into the Mono process and overrides ioctl.
 * The real ioctl runs first; only where that fails with ENOTTY on a modem-line request does this
 * answer: TIOCMSET, TIOCMBIS and TIOCMBIC succeed, and TIOCMGET reports DSR (centre pedal), CD
 * (left) and CTS (right) as held when their names stand in the file that the environment variable
 * PEDAL names; an empty or missing file means no pedal is down. Every other call passes through
 * unchanged, so a real serial port behaves as before. Open /dev/ptmx as the port.
 *
 * Build: gcc -shared -fPIC -o stubs/pedal/pedal.so stubs/pedal/pedal.c -ldl
 * Use:   PEDAL=/tmp/pedal LD_PRELOAD=$PWD/stubs/pedal/pedal.so mono program.exe /dev/ptmx
 *        echo DSR CTS > /tmp/pedal    (centre and right down)    : > /tmp/pedal    (all up)
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, void *);
    char text[64] = "";
    const char *name;
    FILE *file;
    void *arg;
    va_list ap;
    int result;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    result = real_ioctl(fd, request, arg);
    if (result != -1 || errno != ENOTTY)
        return result;
    if (request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)
        return 0;
    if (request != TIOCMGET)
        return result;

    name = getenv("PEDAL");
    file = name ? fopen(name, "r") : NULL;
    if (file) {
        text[fread(text, 1, sizeof text - 1, file)] = '\0';
        fclose(file);
    }
    *(int *)arg = (strstr(text, "DSR") ? TIOCM_DSR : 0) | (strstr(text, "CD") ? TIOCM_CD : 0)
                  | (strstr(text, "CTS") ? TIOCM_CTS : 0);
    return 0;
}
