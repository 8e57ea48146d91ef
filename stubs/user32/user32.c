/* Stand-in for user32's GetAsyncKeyState, the only user32 function that mainform calls (Windows
 * has user32; X has not). It answers "key down" (0x8000) for the Windows virtual keys that the
 * program asks about, from the X server's keyboard state, and 0 otherwise.
 * Built as libuser32.so and placed beside the program, where Mono's DllImport("user32") finds it. */
#include <X11/Xlib.h>
#include <X11/keysym.h>

static KeySym keysym_of(int vkey)
{
    if (vkey >= 'A' && vkey <= 'E') return XK_a + (vkey - 'A');
    switch (vkey) {
    case 0x08: return XK_BackSpace;
    case 0x20: return XK_space;
    case 0x2C: return XK_Print;
    }
    return NoSymbol;
}

short GetAsyncKeyState(int vkey)
{
    static Display *display;
    char keys[32];
    KeySym keysym = keysym_of(vkey);
    KeyCode code;

    if (keysym == NoSymbol) return 0;
    if (!display && !(display = XOpenDisplay(NULL))) return 0;
    code = XKeysymToKeycode(display, keysym);
    XQueryKeymap(display, keys);
    return code && (keys[code / 8] & (1 << (code % 8))) ? (short)0x8000 : 0;
}
