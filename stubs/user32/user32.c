/* Stand-in for the Windows clipboard chain of user32.dll (SetClipboardViewer, ChangeClipboardChain,
 * SendMessage) under Mono on X11. It watches the X clipboard (the CLIPBOARD selection, through
 * XFixes) and posts WM_DRAWCLIPBOARD to the viewer's window the way Mono's X11 driver takes a posted
 * message: a ClientMessage of its _SWF_PostMessageAtom carrying (hwnd, msg, wParam, lParam).
 * Built by the client's project with gcc (libuser32.so), mapped in the client's App.config. */
#include <X11/Xlib.h>
#include <X11/extensions/Xfixes.h>
#include <pthread.h>

#define WM_DRAWCLIPBOARD 0x308

static Display *sender;
static long viewer;
static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;

static void post(long hwnd, long msg, long wparam, long lparam)
{
    XEvent ev = { 0 };
    pthread_mutex_lock(&lock);
    ev.xclient.type = ClientMessage;
    ev.xclient.window = hwnd;
    ev.xclient.message_type = XInternAtom(sender, "_SWF_PostMessageAtom", False);
    ev.xclient.format = 32;
    ev.xclient.data.l[0] = hwnd;
    ev.xclient.data.l[1] = msg;
    ev.xclient.data.l[2] = wparam;
    ev.xclient.data.l[3] = lparam;
    XSendEvent(sender, hwnd, False, 0, &ev);
    XFlush(sender);
    pthread_mutex_unlock(&lock);
}

/* Each new owner of the clipboard (a copy) is told to the viewer of the moment. */
static void *watch(void *dpy)
{
    int base, error;
    XEvent ev;
    XFixesQueryExtension(dpy, &base, &error);
    XFixesSelectSelectionInput(dpy, DefaultRootWindow(dpy), XInternAtom(dpy, "CLIPBOARD", False), XFixesSetSelectionOwnerNotifyMask);
    for (;;) {
        XNextEvent(dpy, &ev);
        if (ev.type == base + XFixesSelectionNotify && viewer)
            post(viewer, WM_DRAWCLIPBOARD, 0, 0);
    }
    return NULL;
}

int SetClipboardViewer(int hwnd)
{
    long next = viewer;
    pthread_t thread;
    Display *dpy;
    if (!sender && (sender = XOpenDisplay(NULL)) && (dpy = XOpenDisplay(NULL)))
        pthread_create(&thread, NULL, watch, dpy);
    viewer = hwnd;
    return (int)next;
}

int ChangeClipboardChain(long remove, long next)
{
    if (viewer == remove)
        viewer = next;
    return 1;
}

int SendMessage(long hwnd, int msg, long wparam, long lparam)
{
    if (hwnd && sender)
        post(hwnd, msg, wparam, lparam);
    return 0;
}
