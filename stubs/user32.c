/* Stand-in for the Windows DLL user32.dll, which is not to be had here: GetSystemMetrics answers
   SM_CXSCREEN (0) and SM_CYSCREEN (1), the width and height of the screen in pixels, from the X
   display the program runs on. Built into libuser32.so next to LnResize.exe, where Mono looks for
   "user32.dll". */
#include <X11/Xlib.h>

int GetSystemMetrics(int nIndex)
{
    Display *display = XOpenDisplay(NULL);
    int value = 0;

    if (display == NULL)
        return 0;
    if (nIndex == 0)
        value = DisplayWidth(display, DefaultScreen(display));
    else if (nIndex == 1)
        value = DisplayHeight(display, DefaultScreen(display));
    XCloseDisplay(display);
    return value;
}
