/*
 * Stand-in for user32.dll's keybd_event on Linux: a native library that the program's
 * Declare reaches through the dllmap in src/App.config. It presses (dwFlags without 0x2)
 * or releases (dwFlags 0x2) the key on the X display named by DISPLAY, through XTest.
 * The program sends Num Lock (0x90) and Scroll Lock (0x91); other codes are ignored.
 */
#include <stdint.h>
#include <X11/Xlib.h>
#include <X11/keysym.h>
#include <X11/extensions/XTest.h>

#define KEYEVENTF_KEYUP 0x2

void keybd_event(unsigned char bVk, unsigned char bScan, unsigned int dwFlags, uintptr_t dwExtraInfo)
{
    static Display *display;
    KeySym keysym;
    KeyCode keycode;

    (void)bScan;
    (void)dwExtraInfo;
    switch (bVk) {
    case 0x90: keysym = XK_Num_Lock; break;
    case 0x91: keysym = XK_Scroll_Lock; break;
    default: return;
    }
    if (display == NULL && (display = XOpenDisplay(NULL)) == NULL)
        return;
    keycode = XKeysymToKeycode(display, keysym);
    if (keycode == 0)
        return;
    XTestFakeKeyEvent(display, keycode, (dwFlags & KEYEVENTF_KEYUP) ? False : True, CurrentTime);
    XFlush(display);
}
