/*
 * Stand-in for the Windows DLL entry points (user32, shell32) that ThumbDesk calls, for running
 * it under Mono where no Windows DLL can be had. It is not Windows: it holds only the members the
 * code calls, doing their plain work with Xlib and libgdiplus. ThumbDesk.vbproj builds it and
 * writes the Mono config whose dllmap sends user32 and shell32 here. It also holds the X work of
 * the stand-in for Visual Basic's AppActivate (stubs/AppActivate.vb), mapped as "winapi".
 */
#include <stdint.h>
#include <stdlib.h>
#include <string.h>
#include <sys/mman.h>
#include <unistd.h>
#include <X11/Xlib.h>
#include <X11/extensions/XRes.h>

/* From libgdiplus, which Mono's System.Drawing runs on. */
extern int GdipCreateBitmapFromScan0(int width, int height, int stride, int format, void *scan0, void **bitmap);
#define PIXEL_FORMAT_32BPP_ARGB 0x26200A

/* The shell accepts every app bar message and leaves the proposed rectangle as it is. */
int SHAppBarMessage(int message, void *data)
{
    return 1;
}

/* One id per string, the same in every process, in the range Windows gives (0xC000-0xFFFF). */
int RegisterWindowMessage(const char *name)
{
    uint32_t hash = 2166136261u;
    for (; *name; name++)
        hash = (hash ^ (unsigned char)*name) * 16777619u;
    return 0xC000 + (int)(hash % 0x4000);
}

/* Under Mono a form's handle is its X11 client window; its parent is the window that is moved. */
int MoveWindow(Window window, int x, int y, int width, int height, int repaint)
{
    Display *display = XOpenDisplay(NULL);
    if (display == NULL)
        return 0;
    Window root, parent, *children = NULL;
    unsigned int count;
    if (XQueryTree(display, window, &root, &parent, &children, &count) && parent != root)
        window = parent;
    if (children != NULL)
        XFree(children);
    XMoveResizeWindow(display, window, x, y, width, height);
    XSync(display, False);
    XCloseDisplay(display);
    return 1;
}

/*
 * A blank 32x32 icon for a file that exists, none for one that doesn't. The caller keeps the
 * handle in a 32-bit Integer, so the bitmap's head is copied to memory below 2 GB and that
 * address is the handle. That memory is mapped a block at a time and handed out 256 bytes an icon.
 */
#define LOW_BLOCK (1 << 20)
static char *lowNext = NULL, *lowEnd = NULL;

int ExtractIconExA(const char *file, int index, int *large, int *small, int count)
{
    char *path = strdup(file);
    for (char *c = path; *c; c++)
        if (*c == '\\')
            *c = '/';
    int exists = access(path, F_OK) == 0;
    free(path);
    *large = 0;
    *small = 0;
    void *bitmap = NULL;
    if (!exists || GdipCreateBitmapFromScan0(32, 32, 0, PIXEL_FORMAT_32BPP_ARGB, NULL, &bitmap) != 0)
        return 0;
    if (lowNext == lowEnd)
    {
        /* A low address hint, honoured on every processor family when that range is free. */
        void *hint = lowEnd != NULL ? lowEnd : (void *)0x10000000;
        void *block = mmap(hint, LOW_BLOCK, PROT_READ | PROT_WRITE, MAP_PRIVATE | MAP_ANONYMOUS, -1, 0);
        if (block == MAP_FAILED)
            return 0;
        if ((uintptr_t)block + LOW_BLOCK > 0x80000000u)
        {
            munmap(block, LOW_BLOCK);
            return 0;
        }
        lowNext = block;
        lowEnd = lowNext + LOW_BLOCK;
    }
    memcpy(lowNext, bitmap, 256);
    *large = (int)(intptr_t)lowNext;
    *small = (int)(intptr_t)lowNext;
    lowNext += 256;
    return 1;
}

/* No Explorer window exists here, so none is found, closed or measured. */
int FindWindowA(const char *className, const char *windowName)
{
    return 0;
}

int PostMessageA(int window, int message, int wParam, int lParam)
{
    return 0;
}

int GetWindowRect(void *window, void *rect)
{
    return 0;
}

/* The PID of the client that owns the window, through the X-Resource extension; -1 if unknown. */
static int WindowProcess(Display *display, Window window)
{
    XResClientIdSpec spec = {window, XRES_CLIENT_ID_PID_MASK};
    XResClientIdValue *ids = NULL;
    long count = 0;
    int pid = -1;
    if (XResQueryClientIds(display, 1, &spec, &count, &ids) != Success)
        return -1;
    for (long i = 0; i < count; i++)
        if (XResGetClientIdType(&ids[i]) == XRES_CLIENT_ID_PID)
            pid = XResGetClientPid(&ids[i]);
    XResClientIdsDestroy(count, ids);
    return pid;
}

/* The first viewable window at or below window that the process owns, or None. */
static Window ProcessWindowBelow(Display *display, Window window, int pid)
{
    XWindowAttributes attributes;
    if (!XGetWindowAttributes(display, window, &attributes) || attributes.map_state != IsViewable)
        return None;
    if (WindowProcess(display, window) == pid)
        return window;
    Window root, parent, *children = NULL, found = None;
    unsigned int count = 0;
    if (XQueryTree(display, window, &root, &parent, &children, &count))
        for (unsigned int i = 0; i < count && found == None; i++)
            found = ProcessWindowBelow(display, children[i], pid);
    if (children != NULL)
        XFree(children);
    return found;
}

/* A window may go away while the tree is walked; that error is passed over. */
static int IgnoreError(Display *display, XErrorEvent *error)
{
    return 0;
}

/*
 * Raises the top-level window that holds the process's window (a window manager's frame, if
 * any) and gives the process's window the input focus, which follows the pointer again once that
 * window is gone. 0 if the process shows no window.
 */
int ActivateProcessWindow(int pid)
{
    Display *display = XOpenDisplay(NULL);
    if (display == NULL)
        return 0;
    XErrorHandler previous = XSetErrorHandler(IgnoreError);
    /* The root's children are the top-level windows; the one the window is found below is raised. */
    Window root, parent, *children = NULL, window = None, top = None;
    unsigned int count = 0;
    if (XQueryTree(display, DefaultRootWindow(display), &root, &parent, &children, &count))
        for (unsigned int i = 0; i < count && window == None; i++)
            window = ProcessWindowBelow(display, top = children[i], pid);
    if (children != NULL)
        XFree(children);
    if (window != None)
    {
        XRaiseWindow(display, top);
        XSetInputFocus(display, window, RevertToPointerRoot, CurrentTime);
    }
    XSync(display, False);
    XSetErrorHandler(previous);
    XCloseDisplay(display);
    return window != None;
}
