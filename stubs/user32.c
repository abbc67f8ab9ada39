/* Stand-in for the two Windows user32.dll calls that frmGame declares, built as libuser32.so beside
 * App.exe, where Mono looks for Lib "user32". GetAsyncKeyState answers from the X display's real
 * keyboard state; keybd_event, a request to the Windows volume device, does nothing. */
#include <X11/Xlib.h>
#include <X11/keysym.h>

static Display *display;

static int down(KeySym sym) {
    char keys[32];
    KeyCode code = XKeysymToKeycode(display, sym);
    XQueryKeymap(display, keys);
    return code && (keys[code / 8] & (1 << (code % 8)));
}

short GetAsyncKeyState(int vKey) {
    if (!display && !(display = XOpenDisplay(NULL))) return 0;
    if (vKey == 0x10) return (down(XK_Shift_L) || down(XK_Shift_R)) ? (short)0x8000 : 0;
    if (vKey >= 'A' && vKey <= 'Z') return down(XK_a + (vKey - 'A')) ? (short)0x8000 : 0;
    return 0;
}

void keybd_event(unsigned char bVk, unsigned char bScan, int dwFlags, int dwExtraInfo) {
}
