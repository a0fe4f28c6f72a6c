/*
 * Stand-in for Windows' user32 GetLastInputInfo, built from the X server's idle time
 * (XScreenSaverQueryInfo). Mono maps <DllImport("user32.dll")> to libuser32.so in the
 * program's folder.
 *
 * Build: gcc -shared -fPIC -O2 -o libuser32.so user32.c -lXss -lX11
 */
#include <time.h>
#include <X11/Xlib.h>
#include <X11/extensions/scrnsaver.h>

typedef struct {
    unsigned int cbSize;
    unsigned int dwTime;
} LASTINPUTINFO;

/* The clock Mono's Environment.TickCount reads (CLOCK_MONOTONIC_COARSE, found by experiment),
   in milliseconds, so that Environment.TickCount - dwTime gives the idle milliseconds. */
static unsigned long long tick_count(void)
{
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC_COARSE, &t);
    return (unsigned long long)t.tv_sec * 1000ULL + (unsigned long long)(t.tv_nsec / 1000000L);
}

/* Opened on the first call that finds a display and kept open: closing the only connection
   to an X server started without -noreset (xvfb-run's default) resets the server, and with it
   the idle time. */
static Display *display;

/* Returns 1 (TRUE) and fills dwTime with the tick count of the last input; 0 (FALSE) when no
   display can be opened or the X server can't tell its idle time. */
int GetLastInputInfo(LASTINPUTINFO *plii)
{
    XScreenSaverInfo *info;
    int event_base, error_base;
    int ok = 0;

    if (plii == NULL)
        return 0;
    if (display == NULL)
        display = XOpenDisplay(NULL);
    if (display == NULL)
        return 0;
    if (!XScreenSaverQueryExtension(display, &event_base, &error_base))
        return 0;
    info = XScreenSaverAllocInfo();
    if (info == NULL)
        return 0;
    if (XScreenSaverQueryInfo(display, DefaultRootWindow(display), info)) {
        /* Wraps like the Windows tick count, every 49.7 days. */
        plii->dwTime = (unsigned int)(tick_count() - info->idle);
        ok = 1;
    }
    XFree(info);
    return ok;
}
