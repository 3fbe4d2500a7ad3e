/* Stand-in for Windows' user32.dll on X11 (not Windows' code): the four calls that tracker makes,
   acting on real X windows. Build: gcc -shared -fPIC -o stubs/libuser32.so stubs/user32.c -lX11 */
#include <string.h>
#include <X11/Xlib.h>

static Display *dpy;
static XErrorHandler previous;

static int ignore(Display *d, XErrorEvent *e) { return 0; }

/* Opens the display once; errors for a window that is gone are ignored until done() syncs. */
static Display *begin(void)
{
    if (!dpy)
        dpy = XOpenDisplay(NULL);
    if (dpy)
        previous = XSetErrorHandler(ignore);
    return dpy;
}

static int done(int result)
{
    XSync(dpy, False);
    XSetErrorHandler(previous);
    return result;
}

static int alive(Window w, XWindowAttributes *a)
{
    return w && XGetWindowAttributes(dpy, w, a);
}

/* The top-level window, mapped or not, whose name is the title; only top-level, as on Windows. */
Window FindWindow(const char *class_name, const char *title)
{
    Window root, parent, *kids, found = 0;
    unsigned int n, i;
    char *name;
    if (!title || !begin())
        return 0;
    if (XQueryTree(dpy, DefaultRootWindow(dpy), &root, &parent, &kids, &n)) {
        for (i = 0; i < n && !found; i++) {
            if (XFetchName(dpy, kids[i], &name)) {
                if (strcmp(name, title) == 0)
                    found = kids[i];
                XFree(name);
            }
        }
        XFree(kids);
    }
    done(0);
    return found;
}

/* 0 hides (unmaps) the window; any other value shows and raises it. Returns whether it was visible. */
int ShowWindow(Window w, int show)
{
    XWindowAttributes a;
    if (!begin())
        return 0;
    if (!alive(w, &a))
        return done(0);
    if (show)
        XMapRaised(dpy, w);
    else
        XUnmapWindow(dpy, w);
    return done(a.map_state == IsViewable);
}

/* WM_CLOSE asks the window to close as an X client is asked: WM_DELETE_WINDOW. */
int PostMessage(Window w, int msg, long wparam, long lparam)
{
    XWindowAttributes a;
    XEvent e;
    if (!begin())
        return 0;
    if (msg != 0x10 || !alive(w, &a))
        return done(0);
    memset(&e, 0, sizeof e);
    e.xclient.type = ClientMessage;
    e.xclient.window = w;
    e.xclient.message_type = XInternAtom(dpy, "WM_PROTOCOLS", False);
    e.xclient.format = 32;
    e.xclient.data.l[0] = XInternAtom(dpy, "WM_DELETE_WINDOW", False);
    e.xclient.data.l[1] = CurrentTime;
    return done(XSendEvent(dpy, w, False, NoEventMask, &e) != 0);
}

/* Raises the top-level window that holds w. */
int SetForegroundWindow(Window w)
{
    Window root, parent, *kids;
    unsigned int n;
    XWindowAttributes a;
    if (!begin())
        return 0;
    if (!alive(w, &a))
        return done(0);
    while (XQueryTree(dpy, w, &root, &parent, &kids, &n)) {
        if (kids)
            XFree(kids);
        if (parent == root)
            break;
        w = parent;
    }
    XRaiseWindow(dpy, w);
    return done(1);
}
