/*
 * Stand-in for the Windows DLLs kernel32, user32 and winmm, written for this project so that
 * the Declare functions of the VB programs run under Mono on Linux/X11. App.config sends the
 * DLL names here with <dllmap dll="kernel32" target="libwin32stub.so"/> (and user32, winmm).
 *
 * kernel32: GetPrivateProfileStringA, WritePrivateProfileStringA - INI files with Windows' rules
 *   (section and key names trimmed and compared without case, value trimmed and freed of
 *   enclosing quotes, default when missing, value cut to nSize-1; writing keeps every other
 *   line of the file). Backslashes in the file name become slashes, as Mono's MONO_IOMAP does.
 * user32: GetKeyState (X server key map), GetForegroundWindow (the X client window of the
 *   focused top-level window, i.e. a Mono Form's Handle), ReleaseCapture, SendMessageA (only
 *   WM_NCLBUTTONDOWN with HTCAPTION: the window follows the pointer while button 1 is down).
 * winmm: joyGetPosEx, joySetCapture, joyReleaseCapture. Joystick 0 is read from the text file
 *   named by the environment variable WELVIFEN_JOYSTICK, read again on every call. One value a
 *   line, name then number (decimal, or 0x hex), names without case, '#' starts a comment:
 *       X 32767        axes X Y Z R U V, 0..65535; missing axes are 32767 (centred)
 *       Y 0
 *       BUTTONS 4      bit mask of the pressed buttons (1 = first button); missing = 0
 *       POV 9000       hundredths of degrees; missing = 65535 (centred)
 *   Without the variable or the file, or for another joystick, the answer is JOYERR_UNPLUGGED.
 */
#define _GNU_SOURCE
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <stdint.h>
#include <pthread.h>
#include <unistd.h>
#include <X11/Xlib.h>
#include <X11/keysym.h>

/* ---------------------------------------------------------------- kernel32: INI files */

static char *unix_path(const char *file)
{
    char *p = strdup(file), *c;
    for (c = p; *c; c++)
        if (*c == '\\') *c = '/';
    return p;
}

/* Whole file in memory; NULL when it cannot be read. */
static char *load(const char *file, size_t *len)
{
    char *path = unix_path(file), *buf = NULL;
    FILE *f = fopen(path, "rb");
    free(path);
    *len = 0;
    if (!f) return NULL;
    fseek(f, 0, SEEK_END);
    long n = ftell(f);
    fseek(f, 0, SEEK_SET);
    buf = malloc(n > 0 ? n : 1);
    *len = fread(buf, 1, n > 0 ? n : 0, f);
    fclose(f);
    return buf;
}

static void trim(const char **s, size_t *n)
{
    while (*n && (**s == ' ' || **s == '\t' || **s == '\r')) (*s)++, (*n)--;
    while (*n && ((*s)[*n - 1] == ' ' || (*s)[*n - 1] == '\t' || (*s)[*n - 1] == '\r')) (*n)--;
}

enum { L_OTHER, L_SECTION, L_KEY };

struct line {
    size_t start, end, next;  /* line start, content end (before CR LF), start of next line */
    int kind, blank;
    const char *name, *val;   /* trimmed section or key name, trimmed value */
    size_t nlen, vlen;
};

/* Reads the line at *pos; 0 at end of file. */
static int next_line(const char *buf, size_t len, size_t *pos, struct line *l)
{
    const char *s, *eq, *rb;
    size_t n;
    if (*pos >= len) return 0;
    l->start = *pos;
    s = memchr(buf + *pos, '\n', len - *pos);
    l->end = s ? (size_t)(s - buf) : len;
    l->next = s ? l->end + 1 : len;
    if (l->end > l->start && buf[l->end - 1] == '\r') l->end--;
    *pos = l->next;
    s = buf + l->start;
    n = l->end - l->start;
    trim(&s, &n);
    l->blank = n == 0;
    l->kind = L_OTHER;
    if (n && *s == '[' && (rb = memrchr(s, ']', n)) != NULL) {
        l->kind = L_SECTION;
        l->name = s + 1;
        l->nlen = rb - s - 1;
        trim(&l->name, &l->nlen);
    } else if (n && *s != ';' && (eq = memchr(s, '=', n)) != NULL) {
        l->kind = L_KEY;
        l->name = s;
        l->nlen = eq - s;
        trim(&l->name, &l->nlen);
        l->val = eq + 1;
        l->vlen = s + n - eq - 1;
        trim(&l->val, &l->vlen);
    }
    return 1;
}

static int same(const char *a, size_t an, const char *b)
{
    size_t bn = strlen(b);
    trim(&b, &bn);
    return an == bn && strncasecmp(a, b, an) == 0;
}

/* Copies src (n chars) into out of size chars, cut to size-1 and NUL-terminated. */
static int copy_out(char *out, int size, const char *src, size_t n)
{
    if (n > (size_t)size - 1) n = size - 1;
    memcpy(out, src, n);
    out[n] = 0;
    return (int)n;
}

int GetPrivateProfileStringA(const char *app, const char *key, const char *def,
                             char *out, int size, const char *file)
{
    size_t len, pos = 0;
    char *buf;
    struct line l;
    int in = 0, found = 0;

    if (!out || size <= 0) return 0;
    buf = load(file, &len);
    if (!def) def = "";

    while (buf && next_line(buf, len, &pos, &l)) {
        if (l.kind == L_SECTION) {
            if (found) break;
            in = found = same(l.name, l.nlen, app);
        } else if (in && l.kind == L_KEY && same(l.name, l.nlen, key)) {
            const char *v = l.val;
            size_t n = l.vlen;
            if (n >= 2 && (*v == '"' || *v == '\'') && v[n - 1] == *v) v++, n -= 2;
            int r = copy_out(out, size, v, n);
            free(buf);
            return r;
        }
    }
    free(buf);
    len = strlen(def);
    while (len && def[len - 1] == ' ') len--;
    return copy_out(out, size, def, len);
}

/* Declared "As Long" by the callers: 64-bit result, nonzero on success. */
long long WritePrivateProfileStringA(const char *app, const char *key, const char *val,
                                     const char *file)
{
    size_t len, pos = 0, after = 0;
    char *buf, *path;
    const char *nl;
    struct line l, kl;
    int in = 0, found = 0, kfound = 0;
    FILE *f;

    buf = load(file, &len);
    nl = (!buf || len == 0 || memmem(buf, len, "\r\n", 2)) ? "\r\n" : "\n";

    while (buf && next_line(buf, len, &pos, &l)) {
        if (l.kind == L_SECTION) {
            if (found) break;
            if ((in = found = same(l.name, l.nlen, app))) after = l.next;
        } else if (in) {
            if (!kfound && l.kind == L_KEY && same(l.name, l.nlen, key)) {
                kfound = 1;
                kl = l;
            }
            if (!l.blank) after = l.next;  /* after the section's last line that is not blank */
        }
    }

    path = unix_path(file);
    f = fopen(path, "wb");
    free(path);
    if (!f) { free(buf); return 0; }
    const char *app_t = app, *key_t = key;
    size_t app_n = strlen(app), key_n = strlen(key);
    trim(&app_t, &app_n);
    trim(&key_t, &key_n);

    if (kfound) {                                /* replace the key's line */
        fwrite(buf, 1, kl.start, f);
        fwrite(kl.name, 1, kl.nlen, f);
        fprintf(f, "=%s", val);
        fwrite(buf + kl.end, 1, len - kl.end, f);   /* its own line end and the rest */
    } else if (found) {                          /* new key at the end of the section */
        fwrite(buf, 1, after, f);
        if (after > 0 && buf[after - 1] != '\n') fputs(nl, f);
        fwrite(key_t, 1, key_n, f);
        fprintf(f, "=%s%s", val, nl);
        fwrite(buf + after, 1, len - after, f);
    } else {                                     /* new section at the end of the file */
        if (buf) fwrite(buf, 1, len, f);
        if (len > 0 && buf[len - 1] != '\n') fputs(nl, f);
        fputc('[', f);
        fwrite(app_t, 1, app_n, f);
        fprintf(f, "]%s", nl);
        fwrite(key_t, 1, key_n, f);
        fprintf(f, "=%s%s", val, nl);
    }
    free(buf);
    return fclose(f) == 0 ? 1 : 0;
}

/* ---------------------------------------------------------------- user32 */

static pthread_mutex_t x_lock = PTHREAD_MUTEX_INITIALIZER;
static Display *dpy;
static int dpy_tried;

/* Our own connection to $DISPLAY, opened on first use; NULL without a display. */
static Display *display(void)
{
    if (!dpy_tried) {
        dpy_tried = 1;
        dpy = XOpenDisplay(NULL);
    }
    return dpy;
}

static KeySym vk_keysym(int vk, KeySym *second)
{
    *second = NoSymbol;
    if (vk >= 'A' && vk <= 'Z') return XK_a + (vk - 'A');
    if (vk >= '0' && vk <= '9') return XK_0 + (vk - '0');
    if (vk >= 0x60 && vk <= 0x69) return XK_KP_0 + (vk - 0x60);   /* VK_NUMPAD0..9 */
    if (vk >= 0x70 && vk <= 0x7B) return XK_F1 + (vk - 0x70);     /* VK_F1..F12 */
    switch (vk) {
    case 0x08: return XK_BackSpace;
    case 0x09: return XK_Tab;
    case 0x0D: *second = XK_KP_Enter; return XK_Return;
    case 0x10: *second = XK_Shift_R; return XK_Shift_L;
    case 0x11: *second = XK_Control_R; return XK_Control_L;
    case 0x12: *second = XK_Alt_R; return XK_Alt_L;
    case 0x1B: return XK_Escape;
    case 0x20: return XK_space;
    case 0x21: return XK_Prior;
    case 0x22: return XK_Next;
    case 0x23: return XK_End;
    case 0x24: return XK_Home;
    case 0x25: return XK_Left;
    case 0x26: return XK_Up;
    case 0x27: return XK_Right;
    case 0x28: return XK_Down;
    case 0x2D: return XK_Insert;
    case 0x2E: return XK_Delete;
    case 0x6A: return XK_KP_Multiply;
    case 0x6B: return XK_KP_Add;
    case 0x6D: return XK_KP_Subtract;
    case 0x6F: return XK_KP_Divide;
    }
    return NoSymbol;
}

static int key_down(Display *d, const char keys[32], KeySym ks)
{
    KeyCode kc = ks == NoSymbol ? 0 : XKeysymToKeycode(d, ks);
    return kc && (keys[kc >> 3] & (1 << (kc & 7)));
}

/* Down: -128 (high bit set, as Windows answers); up: 0. No toggle state. */
short GetKeyState(int vk)
{
    char keys[32];
    KeySym second, ks = vk_keysym(vk, &second);
    short r = 0;
    pthread_mutex_lock(&x_lock);
    Display *d = display();
    if (d && ks != NoSymbol) {
        XQueryKeymap(d, keys);
        if (key_down(d, keys, ks) || key_down(d, keys, second)) r = (short)0xFF80;
    }
    pthread_mutex_unlock(&x_lock);
    return r;
}

/* The window holding w that has WM_STATE (set by a window manager on its clients). */
static Window with_wm_state(Display *d, Window w, Atom wm_state, int depth)
{
    Atom type = None;
    int fmt;
    unsigned long n, rest;
    unsigned char *p = NULL;
    Window root, parent, *kids = NULL, r = None;
    unsigned int nk, i;

    if (XGetWindowProperty(d, w, wm_state, 0, 0, False, AnyPropertyType, &type, &fmt, &n,
                           &rest, &p) == Success) {
        if (p) XFree(p);
        if (type != None) return w;
    }
    if (depth == 0 || !XQueryTree(d, w, &root, &parent, &kids, &nk)) return None;
    for (i = 0; i < nk && r == None; i++) r = with_wm_state(d, kids[i], wm_state, depth - 1);
    if (kids) XFree(kids);
    return r;
}

/* The focused top-level window (without a window manager the focus follows the pointer: the
   top-level window under it), answered as Mono's Form.Handle: its X client window, the first
   child of the top-level (or of the window manager's client inside its frame). */
void *GetForegroundWindow(void)
{
    Window w = None, root, parent, child, *kids = NULL;
    unsigned int nk;
    int revert, x, y, wx, wy;
    unsigned int mask;

    pthread_mutex_lock(&x_lock);
    Display *d = display();
    if (!d) goto out;
    root = DefaultRootWindow(d);
    XGetInputFocus(d, &w, &revert);
    if (w == None || w == PointerRoot || w == root) {
        w = None;
        if (XQueryPointer(d, root, &root, &child, &x, &y, &wx, &wy, &mask)) w = child;
    }
    /* up to the child of the root */
    while (w != None) {
        if (!XQueryTree(d, w, &root, &parent, &kids, &nk)) { w = None; break; }
        if (kids) XFree(kids);
        kids = NULL;
        if (parent == root || parent == None) break;
        w = parent;
    }
    if (w == None) goto out;
    Window c = with_wm_state(d, w, XInternAtom(d, "WM_STATE", False), 2);
    if (c != None) w = c;
    if (XQueryTree(d, w, &root, &parent, &kids, &nk) && nk > 0) w = kids[0];
    if (kids) XFree(kids);
out:
    pthread_mutex_unlock(&x_lock);
    return (void *)(uintptr_t)w;
}

int ReleaseCapture(void)
{
    return 1;
}

/* WM_NCLBUTTONDOWN (0xA1) with HTCAPTION (2), sent after ReleaseCapture, makes Windows move the
   window with the pointer until the left button is released: here the top-level X window of
   hwnd follows the pointer while button 1 is down (the caller waits, as on Windows). */
int SendMessageA(void *hwnd, unsigned int msg, uintptr_t wparam, intptr_t lparam)
{
    Window w = (Window)(uintptr_t)hwnd, root, parent, child, *kids = NULL;
    unsigned int nk, mask;
    int x0, y0, x, y, wx, wy;
    XWindowAttributes a;

    if (msg != 0xA1 || wparam != 2) return 0;
    pthread_mutex_lock(&x_lock);
    Display *d = display();
    if (d) {
        while (XQueryTree(d, w, &root, &parent, &kids, &nk)) {   /* up to the top-level */
            if (kids) XFree(kids);
            kids = NULL;
            if (parent == root || parent == None) break;
            w = parent;
        }
        if (XGetWindowAttributes(d, w, &a) &&
            XQueryPointer(d, root, &root, &child, &x0, &y0, &wx, &wy, &mask)) {
            while (XQueryPointer(d, root, &root, &child, &x, &y, &wx, &wy, &mask) && (mask & Button1Mask)) {
                XMoveWindow(d, w, a.x + x - x0, a.y + y - y0);
                XFlush(d);
                usleep(10000);
            }
        }
    }
    pthread_mutex_unlock(&x_lock);
    return 0;
}

/* ---------------------------------------------------------------- winmm: joystick */

#define JOYERR_PARMS 165
#define JOYERR_UNPLUGGED 167

typedef struct {
    unsigned int dwSize, dwFlags, dwXpos, dwYpos, dwZpos, dwRpos, dwUpos, dwVpos,
                 dwButtons, dwButtonNumber, dwPOV, dwReserved1, dwReserved2;
} JOYINFOEX;

/* Reads the joystick file into j (position, buttons and POV); 0 when there is none. */
static int read_joystick(JOYINFOEX *j)
{
    const char *name = getenv("WELVIFEN_JOYSTICK");
    char line[256], what[32];
    long v;
    FILE *f;

    if (!name || !(f = fopen(name, "r"))) return 0;
    j->dwXpos = j->dwYpos = j->dwZpos = j->dwRpos = j->dwUpos = j->dwVpos = 32767;
    j->dwButtons = 0;
    j->dwPOV = 65535;
    while (fgets(line, sizeof line, f)) {
        char *hash = strchr(line, '#');
        if (hash) *hash = 0;
        if (sscanf(line, "%31s %li", what, &v) != 2) continue;
        if (!strcasecmp(what, "X")) j->dwXpos = v;
        else if (!strcasecmp(what, "Y")) j->dwYpos = v;
        else if (!strcasecmp(what, "Z")) j->dwZpos = v;
        else if (!strcasecmp(what, "R")) j->dwRpos = v;
        else if (!strcasecmp(what, "U")) j->dwUpos = v;
        else if (!strcasecmp(what, "V")) j->dwVpos = v;
        else if (!strcasecmp(what, "BUTTONS")) j->dwButtons = v;
        else if (!strcasecmp(what, "POV")) j->dwPOV = v;
    }
    fclose(f);
    j->dwButtonNumber = __builtin_popcount(j->dwButtons);
    return 1;
}

static int plugged(unsigned int id)
{
    JOYINFOEX j;
    return id == 0 && read_joystick(&j);
}

unsigned int joyGetPosEx(unsigned int id, JOYINFOEX *pji)
{
    if (!pji || pji->dwSize < sizeof(JOYINFOEX)) return JOYERR_PARMS;
    return id == 0 && read_joystick(pji) ? 0 : JOYERR_UNPLUGGED;
}

unsigned int joySetCapture(void *hwnd, unsigned int id, unsigned int period, int changed)
{
    return plugged(id) ? 0 : JOYERR_UNPLUGGED;
}

unsigned int joyReleaseCapture(unsigned int id)
{
    return plugged(id) ? 0 : JOYERR_UNPLUGGED;
}
