/* Stand-in for user32.dll, which does not exist here: only the functions that Form1 calls, over the
 * X11 windows of the display in $DISPLAY. Handles are X window ids. Mono finds it as libuser32.so
 * through LD_LIBRARY_PATH. */
#include <X11/Xlib.h>
#include <X11/Xutil.h>
#include <string.h>

#define GW_HWNDNEXT 2
#define SW_HIDE 0
#define WM_SETTEXT 12
#define WM_CLOSE 16

static Display *display(void)
{
    static Display *d;
    if (!d)
        d = XOpenDisplay(NULL);
    return d;
}

/* The children of parent (the root for 0), bottom-most first, as X lists them. */
static Window *children(Window parent, Window *up, unsigned int *count)
{
    Window root, *list = NULL;
    if (!XQueryTree(display(), parent ? parent : DefaultRootWindow(display()), &root, up, &list, count))
        *count = 0;
    return list;
}

static int matches(Window w, const char *cls, const char *name)
{
    XClassHint hint = {NULL, NULL};
    char *title = NULL;
    int ok = (!cls || (XGetClassHint(display(), w, &hint) && !strcmp(hint.res_class, cls)))
        && (!name || (XFetchName(display(), w, &title) && !strcmp(title, name)));
    XFree(hint.res_name);
    XFree(hint.res_class);
    XFree(title);
    return ok;
}

/* Like Win32, searches from the top of the Z order down, starting below after when it is given. */
int FindWindowExA(int parent, int after, const char *cls, const char *name)
{
    Window up;
    unsigned int count;
    Window *list = children(parent, &up, &count);
    int i = (int)count - 1, found = 0;
    if (after) {
        while (i >= 0 && list[i] != (Window)after)
            i--;
        i--;
    }
    for (; i >= 0 && !found; i--)
        if (matches(list[i], cls, name))
            found = (int)list[i];
    XFree(list);
    return found;
}

int FindWindowA(const char *cls, const char *name)
{
    return FindWindowExA(0, 0, cls, name);
}

/* GW_HWNDNEXT: the sibling right below the window in the Z order. */
int GetWindow(int hwnd, int cmd)
{
    Window parent, up, *list;
    unsigned int count, i;
    int next = 0;
    if (!hwnd || cmd != GW_HWNDNEXT)
        return 0;
    XFree(children(hwnd, &parent, &count));
    list = children(parent, &up, &count);
    for (i = 1; i < count; i++)
        if (list[i] == (Window)hwnd)
            next = (int)list[i - 1];
    XFree(list);
    return next;
}

int ShowWindow(int hwnd, int cmd)
{
    if (!hwnd || cmd != SW_HIDE)
        return 0;
    XUnmapWindow(display(), hwnd);
    XSync(display(), False);
    return 1;
}

/* WM_CLOSE asks the window to close as a window manager does (WM_DELETE_WINDOW); WM_SETTEXT sets
 * its title (WM_NAME). */
long SendMessageA(int hwnd, int msg, int wparam, const char *text)
{
    XEvent event;
    if (!hwnd)
        return 0;
    if (msg == WM_CLOSE) {
        memset(&event, 0, sizeof event);
        event.xclient.type = ClientMessage;
        event.xclient.window = hwnd;
        event.xclient.message_type = XInternAtom(display(), "WM_PROTOCOLS", False);
        event.xclient.format = 32;
        event.xclient.data.l[0] = XInternAtom(display(), "WM_DELETE_WINDOW", False);
        event.xclient.data.l[1] = CurrentTime;
        XSendEvent(display(), hwnd, False, NoEventMask, &event);
    } else if (msg == WM_SETTEXT) {
        XStoreName(display(), hwnd, text);
    } else {
        return 0;
    }
    XSync(display(), False);
    return 1;
}
