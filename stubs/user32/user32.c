/*
 * Stand-in for Windows' user32, which Mono does not have: only the functions that Form1
 * declares, doing their work on X11. SetClipboardViewer puts a window at the head of the
 * clipboard viewer chain and watches the X CLIPBOARD selection (XFixes); each change of its owner
 * posts WM_DRAWCLIPBOARD to the head. SendMessage posts a message to a window, nothing for a zero
 * handle. ChangeClipboardChain takes a window out of the chain. SetWindowPos lowers a window
 * below the others (HWND_BOTTOM, the only place Form1 asks for).
 * The build makes it as libuser32.so beside the program, the name Mono probes for "user32".
 */
#include <X11/Xlib.h>
#include <X11/extensions/Xfixes.h>
#include <pthread.h>
#include <stdint.h>

#define WM_DRAWCLIPBOARD 0x308
#define WM_CHANGECBCHAIN 0x30D
#define HWND_BOTTOM 1

static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;
static intptr_t head;
static int watching;
static Display *sender;

/* Mono's X11 driver hands a ClientMessage of type _SWF_PostMessageAtom to the window's WndProc
 * as a posted message. */
static void post(Display *display, intptr_t hwnd, long msg, intptr_t wparam, intptr_t lparam)
{
    XEvent ev = {0};
    if (!display || !hwnd)
        return;
    ev.xclient.type = ClientMessage;
    ev.xclient.window = (Window)hwnd;
    ev.xclient.message_type = XInternAtom(display, "_SWF_PostMessageAtom", False);
    ev.xclient.format = 32;
    ev.xclient.data.l[0] = hwnd;
    ev.xclient.data.l[1] = msg;
    ev.xclient.data.l[2] = wparam;
    ev.xclient.data.l[3] = lparam;
    XSendEvent(display, (Window)hwnd, False, NoEventMask, &ev);
    XFlush(display);
}

static void *watch(void *arg)
{
    Display *display = arg;
    int event_base, error_base;
    XEvent ev;
    if (!XFixesQueryExtension(display, &event_base, &error_base))
        return NULL;
    XFixesSelectSelectionInput(display, DefaultRootWindow(display),
                               XInternAtom(display, "CLIPBOARD", False),
                               XFixesSetSelectionOwnerNotifyMask);
    for (;;) {
        XNextEvent(display, &ev);
        if (ev.type != event_base + XFixesSelectionNotify)
            continue;
        pthread_mutex_lock(&lock);
        post(display, head, WM_DRAWCLIPBOARD, 0, 0);
        pthread_mutex_unlock(&lock);
    }
    return NULL;
}

static Display *sending_display(void)
{
    if (!sender)
        sender = XOpenDisplay(NULL);
    return sender;
}

intptr_t SetClipboardViewer(intptr_t hwnd)
{
    intptr_t previous;
    pthread_t thread;
    Display *display;
    pthread_mutex_lock(&lock);
    if (!watching && (display = XOpenDisplay(NULL)) != NULL)
        watching = pthread_create(&thread, NULL, watch, display) == 0;
    previous = head;
    head = hwnd;
    pthread_mutex_unlock(&lock);
    return previous;
}

int64_t SendMessage(intptr_t hwnd, int msg, intptr_t wparam, intptr_t lparam)
{
    pthread_mutex_lock(&lock);
    if (hwnd)
        post(sending_display(), hwnd, msg, wparam, lparam);
    pthread_mutex_unlock(&lock);
    return 0;
}

int ChangeClipboardChain(intptr_t hwnd, intptr_t next)
{
    pthread_mutex_lock(&lock);
    if (head == hwnd)
        head = next;
    else if (head)
        post(sending_display(), head, WM_CHANGECBCHAIN, hwnd, next);
    pthread_mutex_unlock(&lock);
    return 1;
}

int SetWindowPos(intptr_t hwnd, intptr_t insert_after, int x, int y, int cx, int cy, unsigned flags)
{
    Window window = (Window)hwnd, root, parent, *children;
    unsigned count;
    int lowered = 0;
    if (insert_after != HWND_BOTTOM)
        return 0;
    pthread_mutex_lock(&lock);
    /* The top-level window (or its frame) is the one that stands among the others. */
    while (sending_display() && XQueryTree(sender, window, &root, &parent, &children, &count)) {
        if (children)
            XFree(children);
        if (parent == root) {
            XLowerWindow(sender, window);
            XFlush(sender);
            lowered = 1;
            break;
        }
        window = parent;
    }
    pthread_mutex_unlock(&lock);
    return lowered;
}
