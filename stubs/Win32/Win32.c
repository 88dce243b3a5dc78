/* Stand-in for the user32.dll and kernel32.dll calls that DalvaRen.net declares itself
 * (GetLastInputInfo, GetTickCount, SendMessage), which Mono lacks. GetTickCount counts
 * milliseconds on the monotonic clock. GetLastInputInfo gives the tick of the last input from the
 * X server's idle time (MIT-SCREEN-SAVER through libXss, loaded when there); without a display
 * the last input is now. SendMessage delivers nothing to Mono's windows and returns 0. */
#include <dlfcn.h>
#include <stdint.h>
#include <time.h>

typedef struct { unsigned int cbSize; unsigned int dwTime; } LASTINPUTINFO;
typedef struct { unsigned long window; int state, kind; unsigned long til_or_since, idle, eventMask; } XScreenSaverInfo;

unsigned int GetTickCount(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return (unsigned int)(ts.tv_sec * 1000ULL + ts.tv_nsec / 1000000);
}

static unsigned long idle_ms(void)
{
    static void *display;
    static unsigned long (*root)(void *);
    static XScreenSaverInfo *(*alloc)(void);
    static int (*query)(void *, unsigned long, XScreenSaverInfo *);
    static int tried;
    static XScreenSaverInfo *info;
    if (!tried) {
        void *x11 = dlopen("libX11.so.6", RTLD_NOW), *xss = dlopen("libXss.so.1", RTLD_NOW);
        void *(*open)(const char *) = x11 ? (void *(*)(const char *))dlsym(x11, "XOpenDisplay") : 0;
        tried = 1;
        if (!open || !xss) return 0;
        root = (unsigned long (*)(void *))dlsym(x11, "XDefaultRootWindow");
        alloc = (XScreenSaverInfo *(*)(void))dlsym(xss, "XScreenSaverAllocInfo");
        query = (int (*)(void *, unsigned long, XScreenSaverInfo *))dlsym(xss, "XScreenSaverQueryInfo");
        display = root && alloc && query ? open(0) : 0;
        if (display) info = alloc();
    }
    if (!display || !info || !query(display, root(display), info)) return 0;
    return info->idle;
}

int GetLastInputInfo(LASTINPUTINFO *plii)
{
    plii->dwTime = GetTickCount() - (unsigned int)idle_ms();
    return 1;
}

intptr_t SendMessage(intptr_t hWnd, int msg, intptr_t wParam, intptr_t lParam)
{
    return 0;
}
