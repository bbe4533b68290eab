/* Stand-in for the target program: a main window of class TargetMain with a ContactList child and,
 * right below it in stacking order, an ad panel that shows its text, plus a top-level AdPopup window
 * that closes on WM_DELETE_WINDOW. It prints its window ids, then a line for each thing done to its
 * windows, and runs until stopped. */
#include <X11/Xlib.h>
#include <X11/Xatom.h>
#include <X11/Xutil.h>
#include <stdio.h>
#include <string.h>

static Display *d;

static Window open_window(Window parent, char *cls, char *text, int x, int y, int w, int h, unsigned long color)
{
    XClassHint hint = {cls, cls};
    Window win = XCreateSimpleWindow(d, parent, x, y, w, h, 1, 0, color);
    XSetClassHint(d, win, &hint);
    XStoreName(d, win, text);
    XSelectInput(d, win, ExposureMask | StructureNotifyMask | PropertyChangeMask);
    XMapWindow(d, win);
    return win;
}

int main(void)
{
    Window main_window, panel, list, popup;
    Atom delete_window;
    XEvent e;
    char *text, shown[256] = "Ad: buy now";

    if (!(d = XOpenDisplay(NULL))) {
        fprintf(stderr, "target: cannot open the display\n");
        return 1;
    }
    main_window = open_window(DefaultRootWindow(d), "TargetMain", "Target", 450, 20, 300, 300, 0xffffff);
    panel = open_window(main_window, "AdPanel", shown, 10, 210, 280, 80, 0xffff00);
    list = open_window(main_window, "ContactList", "Contacts", 10, 10, 280, 190, 0xe0e0ff);
    popup = open_window(DefaultRootWindow(d), "AdPopup", "Ad pop-up", 450, 360, 300, 100, 0xffc0c0);
    delete_window = XInternAtom(d, "WM_DELETE_WINDOW", False);
    XSetWMProtocols(d, popup, &delete_window, 1);
    XSync(d, False);
    printf("windows %lu %lu %lu %lu\n", main_window, list, panel, popup);
    fflush(stdout);

    for (;;) {
        XNextEvent(d, &e);
        if (e.type == Expose && XFetchName(d, e.xexpose.window, &text)) {
            XDrawString(d, e.xexpose.window, DefaultGC(d, DefaultScreen(d)), 10, 20, text, strlen(text));
            XFree(text);
        } else if (e.type == UnmapNotify && e.xunmap.window == panel) {
            printf("ad panel hidden\n");
        } else if (e.type == ClientMessage && e.xclient.window == popup && (Atom)e.xclient.data.l[0] == delete_window) {
            printf("ad popup closed\n");
            XDestroyWindow(d, popup);
        } else if (e.type == PropertyNotify && e.xproperty.window == panel && e.xproperty.atom == XA_WM_NAME
                   && XFetchName(d, panel, &text)) {
            if (strcmp(text, shown)) {
                snprintf(shown, sizeof shown, "%s", text);
                printf("ad panel text changed to \"%s\"\n", shown);
                XClearArea(d, panel, 0, 0, 0, 0, True);
            }
            XFree(text);
        }
        fflush(stdout);
    }
}
