/* Stand-in for the Windows CE coredll.dll: the four calls the program makes. ShowWindow with
   SW_MINIMIZED (6) iconifies the top-level X window that holds the handle, through libX11 opened
   at run time, from a thread a moment later: the closing question hands activation back to the
   main window, and that request, still queued on the program's own X connection, would restore
   the window if it reached the window manager after this one. Every other call and command only
   answers success.
   Build: gcc -shared -fPIC -o libcoredll.so coredll.c */
#include <dlfcn.h>
#include <pthread.h>
#include <stdlib.h>
#include <unistd.h>

typedef struct { unsigned char op, flags, alpha, format; } BLENDFUNCTION;
typedef unsigned long XID;

int PowerPolicyNotify(int message, int data) { return 1; }
int SetSystemPowerState(char **state, int flags, int options) { return 0; }

static void *Iconify(void *hwnd) {
    usleep(300000);
    void *x11 = dlopen("libX11.so.6", RTLD_LAZY);
    if (!x11) return NULL;
    void *(*open_display)(const char *) = dlsym(x11, "XOpenDisplay");
    int (*query_tree)(void *, XID, XID *, XID *, XID **, unsigned *) = dlsym(x11, "XQueryTree");
    XID (*intern_atom)(void *, const char *, int) = dlsym(x11, "XInternAtom");
    int (*get_property)(void *, XID, XID, long, long, int, XID, XID *, int *, unsigned long *,
                        unsigned long *, unsigned char **) = dlsym(x11, "XGetWindowProperty");
    int (*x_free)(void *) = dlsym(x11, "XFree");
    int (*iconify)(void *, XID, int) = dlsym(x11, "XIconifyWindow");
    int (*default_screen)(void *) = dlsym(x11, "XDefaultScreen");
    int (*close_display)(void *) = dlsym(x11, "XCloseDisplay");
    void *dpy = open_display(NULL);
    if (dpy) {
        /* Walk up to the root; the window manager marks the window it manages with WM_STATE,
           and without one the child of the root is the top-level window. */
        XID wm_state = intern_atom(dpy, "WM_STATE", 0), w = (XID)hwnd, top = 0, managed = 0;
        XID root, parent, *children;
        unsigned count;
        while (query_tree(dpy, w, &root, &parent, &children, &count)) {
            XID type; int format; unsigned long items, after; unsigned char *data = NULL;
            if (children) x_free(children);
            if (!managed && get_property(dpy, w, wm_state, 0, 1, 0, 0, &type, &format, &items,
                                         &after, &data) == 0 && type != 0) managed = w;
            if (data) x_free(data);
            top = w;
            if (parent == root || parent == 0) break;
            w = parent;
        }
        if (top) iconify(dpy, managed ? managed : top, default_screen(dpy));
        close_display(dpy);
    }
    dlclose(x11);
    return NULL;
}

int ShowWindow(void *hwnd, int cmd) {
    pthread_t thread;
    if (cmd == 6 && pthread_create(&thread, NULL, Iconify, hwnd) == 0) pthread_detach(thread);
    return 1;
}

int AlphaBlend(void *dst, int xd, int yd, int cxd, int cyd, void *src, int xs, int ys, int cxs, int cys,
               BLENDFUNCTION bf) { return 1; }
