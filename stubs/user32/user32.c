/*
 * Stand-in for the two functions of Windows' user32.dll that SmallEdit declares (Mono has no
 * user32): GetKeyState and keybd_event, working on the X keyboard of $DISPLAY.  Mono's dllmap in
 * each program's .exe.config points the Declare lines' "user32 " at this library.
 *
 * GetKeyState answers Caps Lock and Num Lock from the X keyboard's indicators and Insert from a
 * toggle that keybd_event keeps; bit 0 set means the key is on.
 * keybd_event presses or releases the key through the XTest extension; dwFlags as the callers
 * name them: KEYSTATUS_KEYDOWN (1) presses the key, KEYSTATUS_KEYUP (0) releases it.
 */
#include <stdint.h>
#include <X11/Xlib.h>
#include <X11/XKBlib.h>
#include <X11/keysym.h>
#include <X11/extensions/XTest.h>

#define VK_INSERT 0x2D
#define VK_CAPITAL 0x14
#define VK_NUMLOCK 0x90

static Display *display;
static int insert_on;

static Display *get_display(void)
{
    if (!display)
        display = XOpenDisplay(NULL);
    return display;
}

static int indicator_on(const char *name)
{
    Bool on = False;
    Display *dpy = get_display();
    if (dpy)
        XkbGetNamedIndicator(dpy, XInternAtom(dpy, name, False), NULL, &on, NULL, NULL);
    return on ? 1 : 0;
}

short GetKeyState(int nVirtKey)
{
    switch (nVirtKey) {
    case VK_CAPITAL: return indicator_on("Caps Lock");
    case VK_NUMLOCK: return indicator_on("Num Lock");
    case VK_INSERT: return insert_on;
    }
    return 0;
}

void keybd_event(unsigned char bVk, unsigned char bScan, unsigned int dwFlags, uintptr_t dwExtraInfo)
{
    KeySym keysym = bVk == VK_CAPITAL ? XK_Caps_Lock : bVk == VK_NUMLOCK ? XK_Num_Lock : bVk == VK_INSERT ? XK_Insert : NoSymbol;
    Display *dpy = get_display();
    if (!dpy || keysym == NoSymbol)
        return;
    if (bVk == VK_INSERT && (dwFlags & 1))
        insert_on = !insert_on;
    XTestFakeKeyEvent(dpy, XKeysymToKeycode(dpy, keysym), (dwFlags & 1) ? True : False, CurrentTime);
    XFlush(dpy);
}
