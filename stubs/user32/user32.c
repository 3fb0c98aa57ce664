/*
 * Stand-in for the Windows mouse API of user32.dll, for running PROP on Linux (Mono, X11).
 * Not the real user32: it holds only the three functions that ModDefine declares, done with
 * Xlib and the XTest extension on the program's X display ($DISPLAY).
 * Mono finds it as libuser32.so beside PROP.exe for Lib "user32" and Lib "user32.dll".
 */
#include <stdint.h>
#include <X11/Xlib.h>
#include <X11/extensions/XTest.h>

/* MOUSEEVENTF_ flags of ModDefine */
#define MOUSEEVENTF_LEFTDOWN  0x02
#define MOUSEEVENTF_LEFTUP    0x04
#define MOUSEEVENTF_RIGHTDOWN 0x08
#define MOUSEEVENTF_RIGHTUP   0x10

typedef struct { int32_t x; int32_t y; } POINT;

static Display *display;

static Display *open_display(void)
{
    if (display == NULL)
        display = XOpenDisplay(NULL);
    return display;
}

/* Moves the pointer to the screen point (x, y). */
int32_t SetCursorPos(int32_t x, int32_t y)
{
    Display *d = open_display();
    if (d == NULL)
        return 0;
    XTestFakeMotionEvent(d, -1, x, y, CurrentTime);
    XSync(d, False);
    return 1;
}

/* Reads the pointer's screen point into pos. */
int32_t GetCursorPos(POINT *pos)
{
    Display *d = open_display();
    Window root, child;
    int root_x, root_y, win_x, win_y;
    unsigned int mask;
    if (d == NULL || !XQueryPointer(d, DefaultRootWindow(d), &root, &child,
                                    &root_x, &root_y, &win_x, &win_y, &mask))
        return 0;
    pos->x = root_x;
    pos->y = root_y;
    return 1;
}

/* Presses and releases the left and right buttons at the pointer, as dwFlags says. */
void mouse_event(uint32_t dwFlags, uint32_t dx, uint32_t dy, uint32_t cButtons, uintptr_t dwExtraInfo)
{
    Display *d = open_display();
    if (d == NULL)
        return;
    if (dwFlags & MOUSEEVENTF_LEFTDOWN)
        XTestFakeButtonEvent(d, 1, True, CurrentTime);
    if (dwFlags & MOUSEEVENTF_LEFTUP)
        XTestFakeButtonEvent(d, 1, False, CurrentTime);
    if (dwFlags & MOUSEEVENTF_RIGHTDOWN)
        XTestFakeButtonEvent(d, 3, True, CurrentTime);
    if (dwFlags & MOUSEEVENTF_RIGHTUP)
        XTestFakeButtonEvent(d, 3, False, CurrentTime);
    XSync(d, False);
}
