/* Stand-in for the Windows user32.dll calls the suite declares (FindWindow, SendMessageTimeoutA,
   GetWindowThreadProcessId, ExitWindowsEx), built as libuser32.so for Mono on X11.
   Windows are X11 top-level windows found by their title (WM_NAME); a window's owner comes from
   the X-Resource extension. SendMessageTimeoutA's message is answered when that owner can run: a
   stopped process (state T in /proc) cannot answer, and the call returns 0, at once with
   SMTO_ABORTIFHUNG, else after the timeout. ExitWindowsEx cannot log off, power off or reboot this
   machine: it writes one line to standard error saying what it was asked for and returns success. */
#include <stdio.h>
#include <string.h>
#include <unistd.h>
#include <X11/Xlib.h>
#include <X11/extensions/XRes.h>

static int ignore_errors(Display *d, XErrorEvent *e) { return 0; }

static Display *open_display(void)
{
    XSetErrorHandler(ignore_errors);
    return XOpenDisplay(NULL);
}

/* Mono may hand the title over as UTF-16 (CharSet.Auto): read either form as plain text. */
static void title_text(const char *in, char *out, size_t size)
{
    size_t i = 0;
    int wide = in[0] != 0 && in[1] == 0;
    for (; i + 1 < size; i++) {
        char c = wide ? in[2 * i] : in[i];
        if (c == 0 || (wide && in[2 * i + 1] != 0)) break;
        out[i] = c;
    }
    out[i] = 0;
}

static Window find_titled(Display *d, Window w, const char *title, int depth)
{
    Window root, parent, *children = NULL, found = 0;
    unsigned int n, i;
    char *name = NULL;
    if (XFetchName(d, w, &name) && name) {
        int same = strcmp(name, title) == 0;
        XFree(name);
        if (same) return w;
    }
    if (depth == 0 || !XQueryTree(d, w, &root, &parent, &children, &n)) return 0;
    for (i = 0; i < n && !found; i++) found = find_titled(d, children[i], title, depth - 1);
    if (children) XFree(children);
    return found;
}

long FindWindow(const char *class_name, const char *window_name)
{
    char title[512];
    Display *d;
    Window w;
    if (!window_name || !(d = open_display())) return 0;
    title_text(window_name, title, sizeof title);
    w = find_titled(d, DefaultRootWindow(d), title, 3);
    XCloseDisplay(d);
    return (long)w;
}

int GetWindowThreadProcessId(int hwnd, long *pid);

/* The state letter follows the command name in parentheses in /proc/<pid>/stat. */
static int stopped(long pid)
{
    char path[64], line[512], *name_end;
    int is_stopped = 0;
    FILE *f;
    snprintf(path, sizeof path, "/proc/%ld/stat", pid);
    if (!(f = fopen(path, "r"))) return 0;
    if (fgets(line, sizeof line, f) && (name_end = strrchr(line, ')'))) is_stopped = name_end[2] == 'T';
    fclose(f);
    return is_stopped;
}

/* The window's owner answers while it can run; flags 2 is SMTO_ABORTIFHUNG, timeout is in ms. */
long SendMessageTimeoutA(long hwnd, int msg, int wparam, int lparam, int flags, int timeout, int result)
{
    XWindowAttributes attributes;
    Display *d = open_display();
    long pid = 0;
    int exists, waited = 0;
    if (!d) return 0;
    exists = XGetWindowAttributes(d, (Window)hwnd, &attributes);
    XCloseDisplay(d);
    if (!exists) return 0;
    GetWindowThreadProcessId((int)hwnd, &pid);
    while (stopped(pid)) {
        if ((flags & 2) || waited >= timeout) return 0;
        usleep(10000);
        waited += 10;
    }
    return 1;
}

int GetWindowThreadProcessId(int hwnd, long *pid)
{
    XResClientIdSpec spec = { (XID)hwnd, XRES_CLIENT_ID_PID_MASK };
    XResClientIdValue *values = NULL;
    long count = 0, i, found = 0, pid_of;
    Display *d = open_display();
    if (!d) return 0;
    if (XResQueryClientIds(d, 1, &spec, &count, &values) == Success) {
        for (i = 0; i < count; i++)
            if ((pid_of = XResGetClientPid(&values[i])) > 0) found = pid_of;
        XResClientIdsDestroy(count, values);
    }
    XCloseDisplay(d);
    if (pid) *pid = found;
    return found ? 1 : 0;
}

int ExitWindowsEx(int type, int reserved)
{
    const char *what = (type & 8) ? "EWX_POWEROFF" : (type & 2) ? "EWX_REBOOT" : (type & 1) ? "EWX_SHUTDOWN" : "EWX_LOGOFF";
    fprintf(stderr, "ExitWindowsEx stand-in: asked for %s (%d); this machine is left running\n", what, type);
    return 1;
}
