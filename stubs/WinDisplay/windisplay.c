/*
 * Stand-in for the three Windows display calls Utilities.GetDisplayDPI makes
 * (user32 GetDC/ReleaseDC, gdi32 GetDeviceCaps), which Mono off Windows lacks.
 * Built into libwindisplay.so by the project file and mapped to those DLL names
 * by the dllmap in app.config. A "DC" here is an open connection to the X
 * display; GetDeviceCaps answers from its default screen's real size.
 */
#include <X11/Xlib.h>

#define HORZRES 8
#define VERTRES 10
#define LOGPIXELSX 88
#define LOGPIXELSY 90

void *GetDC(void *hwnd)
{
    return XOpenDisplay(NULL);
}

int ReleaseDC(void *hwnd, void *hdc)
{
    if (hdc == NULL)
        return 0;
    XCloseDisplay((Display *)hdc);
    return 1;
}

int GetDeviceCaps(void *hdc, int index)
{
    Display *d = (Display *)hdc;
    int s;

    if (d == NULL)
        return 0;
    s = DefaultScreen(d);
    switch (index) {
    case HORZRES:
        return DisplayWidth(d, s);
    case VERTRES:
        return DisplayHeight(d, s);
    case LOGPIXELSX:
        return (int)(DisplayWidth(d, s) * 25.4 / DisplayWidthMM(d, s) + 0.5);
    case LOGPIXELSY:
        return (int)(DisplayHeight(d, s) * 25.4 / DisplayHeightMM(d, s) + 0.5);
    }
    return 0;
}
