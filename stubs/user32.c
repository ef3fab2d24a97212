/* Stand-in for Windows' user32.dll: GetAsyncKeyState, answered from the X display that
   DISPLAY names (XQueryKeymap), for the keys that Form1 polls. */
#include <X11/Xlib.h>
#include <X11/keysym.h>

short GetAsyncKeyState(int vKey)
{
    static Display *display;
    char keys[32];
    KeySym sym;
    KeyCode code;

    if (vKey >= 0x70 && vKey <= 0x7B)          /* F1 to F12 */
        sym = XK_F1 + (vKey - 0x70);
    else if (vKey >= 0x30 && vKey <= 0x39)     /* 0 to 9 */
        sym = XK_0 + (vKey - 0x30);
    else if (vKey == 0xA2)                     /* left Ctrl */
        sym = XK_Control_L;
    else
        return 0;
    if (!display && !(display = XOpenDisplay(NULL)))
        return 0;
    code = XKeysymToKeycode(display, sym);
    XQueryKeymap(display, keys);
    return (keys[code / 8] >> (code % 8)) & 1 ? (short)0x8000 : 0;
}
