/* Stand-in for Windows' user32, for running ClipCursor on Mono under X11:
   the three entries that Form1's timer calls, answered from the X server.
   Build: gcc -shared -fPIC -o stubs/libuser32.so stubs/user32.c -lX11 */
#include <X11/Xlib.h>
#include <X11/Xutil.h>
#include <string.h>

typedef struct { int Left, Top, Right, Bottom; } RECT;

static Display *display(void)
{
    static Display *d;
    if (!d)
        d = XOpenDisplay(NULL);
    return d;
}

/* The top-level window (child of the root) that holds the input focus;
   with the focus at PointerRoot, the top-level window under the pointer. */
int GetForegroundWindow(void)
{
    Display *d = display();
    Window w, root, parent, child, *children;
    int revert, x, y;
    unsigned int n, mask;
    if (!d)
        return 0;
    root = DefaultRootWindow(d);
    XGetInputFocus(d, &w, &revert);
    if (w == PointerRoot) {
        XQueryPointer(d, root, &root, &child, &x, &y, &x, &y, &mask);
        return (int)child;
    }
    if (w == None)
        return 0;
    while (w != root && XQueryTree(d, w, &root, &parent, &children, &n)) {
        if (children)
            XFree(children);
        if (parent == root)
            return (int)w;
        w = parent;
    }
    return 0;
}

int GetWindowTextA(int hWnd, char *lpString, int nMaxCount)
{
    Display *d = display();
    char *name = NULL;
    int len = 0;
    if (nMaxCount <= 0)
        return 0;
    lpString[0] = '\0';
    if (d && XFetchName(d, (Window)hWnd, &name) && name) {
        len = strlen(name);
        if (len > nMaxCount - 1)
            len = nMaxCount - 1;
        memcpy(lpString, name, len);
        lpString[len] = '\0';
        XFree(name);
    }
    return len;
}

int GetWindowRect(int hWnd, RECT *lpRect)
{
    Display *d = display();
    XWindowAttributes a;
    Window child;
    int x, y;
    if (!d || !XGetWindowAttributes(d, (Window)hWnd, &a)
        || !XTranslateCoordinates(d, (Window)hWnd, a.root, 0, 0, &x, &y, &child))
        return 0;
    lpRect->Left = x;
    lpRect->Top = y;
    lpRect->Right = x + a.width;
    lpRect->Bottom = y + a.height;
    return 1;
}
