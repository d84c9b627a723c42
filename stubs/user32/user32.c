/*
 * Stand-in for the Windows user32 call the program declares (frmWarn.vb, frmAlarm.vb):
 * keybd_event. The program sends Print Screen (VK_SNAPSHOT, bScan 1) with it so that Windows puts
 * the image of the active window (bScan 0: the whole screen) on the clipboard, and does nothing
 * more with it: the user pastes it into another program. So here the image goes to the X
 * clipboard (the CLIPBOARD selection, as image/png), where other X programs paste from. Mono's
 * own clipboard cannot hand images to other programs.
 *
 * Built twice: as libuser32.so (keybd_event; Mono loads it from the exe folder) and, with
 * -DCLIPBOARD_PROGRAM, as user32-clipboard beside it. keybd_event runs that program and waits
 * until it owns the selection; it then serves the image until another program takes the
 * clipboard, as a clipboard owner does under X. The active window is the one with the X input
 * focus; where the focus follows the pointer (no window manager, as under Xvfb) it is the
 * top-level window under the pointer. Other keys do nothing. Xlib comes from libX11.so.6 and is
 * declared here, so no X headers are needed.
 */
#define _GNU_SOURCE
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>

#define VK_SNAPSHOT 0x2C
#define KEYEVENTF_KEYUP 2

#ifndef CLIPBOARD_PROGRAM
#include <dlfcn.h>
#include <spawn.h>
#include <sys/wait.h>

extern char **environ;

void keybd_event(unsigned char bVk, unsigned char bScan, int dwFlags, int dwExtraInfo)
{
    Dl_info info;
    char path[4096], fd[16], ready;
    char *slash, *argv[4];
    int p[2];
    pid_t pid;

    (void)dwExtraInfo;
    if (bVk != VK_SNAPSHOT || (dwFlags & KEYEVENTF_KEYUP)) return;
    if (!dladdr((void *)keybd_event, &info) || strlen(info.dli_fname) >= sizeof path - 20) return;
    strcpy(path, info.dli_fname);
    slash = strrchr(path, '/');
    strcpy(slash ? slash + 1 : path, "user32-clipboard");
    if (pipe(p) != 0) return;
    snprintf(fd, sizeof fd, "%d", p[1]);
    argv[0] = path;
    argv[1] = bScan == 1 ? "window" : "screen";
    argv[2] = fd;
    argv[3] = NULL;
    if (posix_spawn(&pid, path, NULL, NULL, argv, environ) == 0) {
        close(p[1]);
        /* one byte once the image is on the clipboard; end of file if the program failed */
        if (read(p[0], &ready, 1) < 0) ready = 0;
        waitpid(pid, NULL, 0);
    } else {
        close(p[1]);
    }
    close(p[0]);
}

#else
#include <fcntl.h>

typedef unsigned long Window, Atom;
typedef struct Display Display;
typedef struct XImage {
    int width, height, xoffset, format;
    char *data;
    int byte_order, bitmap_unit, bitmap_bit_order, bitmap_pad, depth, bytes_per_line, bits_per_pixel;
    unsigned long red_mask, green_mask, blue_mask;
    char *obdata;
    struct {
        void *create_image;
        int (*destroy_image)(struct XImage *);
        unsigned long (*get_pixel)(struct XImage *, int, int);
    } f;
} XImage;
typedef struct {
    int type;
    unsigned long serial;
    int send_event;
    Display *display;
    Window owner, requestor;
    Atom selection, target, property;
    unsigned long time;
} XSelectionRequestEvent;
typedef struct {
    int type;
    unsigned long serial;
    int send_event;
    Display *display;
    Window requestor;
    Atom selection, target, property;
    unsigned long time;
} XSelectionEvent;
typedef union {
    int type;
    XSelectionRequestEvent request;
    XSelectionEvent notify;
    long pad[24];
} XEvent;

#define ZPIXMAP 2
#define SELECTION_CLEAR 29
#define SELECTION_REQUEST 30
#define SELECTION_NOTIFY 31
#define XA_ATOM 4

Display *XOpenDisplay(const char *);
Window XDefaultRootWindow(Display *);
int XDefaultScreen(Display *);
int XDisplayWidth(Display *, int);
int XDisplayHeight(Display *, int);
int XGetInputFocus(Display *, Window *, int *);
int XQueryPointer(Display *, Window, Window *, Window *, int *, int *, int *, int *, unsigned int *);
int XQueryTree(Display *, Window, Window *, Window *, Window **, unsigned int *);
int XGetGeometry(Display *, Window, Window *, int *, int *, unsigned int *, unsigned int *, unsigned int *, unsigned int *);
int XTranslateCoordinates(Display *, Window, Window, int, int, int *, int *, Window *);
XImage *XGetImage(Display *, Window, int, int, unsigned int, unsigned int, unsigned long, int);
Atom XInternAtom(Display *, const char *, int);
Window XCreateSimpleWindow(Display *, Window, int, int, unsigned int, unsigned int, unsigned int, unsigned long, unsigned long);
int XSetSelectionOwner(Display *, Atom, Window, unsigned long);
Window XGetSelectionOwner(Display *, Atom);
int XNextEvent(Display *, XEvent *);
int XChangeProperty(Display *, Window, Atom, Atom, int, int, const unsigned char *, int);
int XSendEvent(Display *, Window, int, long, XEvent *);
int XFlush(Display *);
int XFree(void *);

/* The top-level window (a child of the root) that holds the keyboard focus. */
static Window active_window(Display *d, Window root)
{
    Window w, r, parent, child, *children;
    int revert, i;
    unsigned int n, m;

    XGetInputFocus(d, &w, &revert);
    if (w <= 1) { /* None or PointerRoot: the focus follows the pointer */
        w = 0;
        XQueryPointer(d, root, &r, &child, &i, &i, &i, &i, &m);
        if (!child) return root;
        w = child;
    }
    for (;;) {
        if (!XQueryTree(d, w, &r, &parent, &children, &n)) return root;
        if (children) XFree(children);
        if (parent == root || !parent) return w;
        w = parent;
    }
}

static unsigned long crc_table[256];

static unsigned long crc(unsigned long c, const unsigned char *p, size_t n)
{
    while (n--) c = crc_table[(c ^ *p++) & 0xff] ^ (c >> 8);
    return c;
}

static unsigned char *put32(unsigned char *p, unsigned long v)
{
    p[0] = v >> 24; p[1] = v >> 16; p[2] = v >> 8; p[3] = v;
    return p + 4;
}

/* Starts a chunk at q (length and type); returns where its data goes. */
static unsigned char *chunk(unsigned char *q, const char *type, size_t len)
{
    q = put32(q, len);
    memcpy(q, type, 4);
    return q + 4;
}

/* Ends the chunk whose type starts at t and whose data ends at q with its CRC. */
static unsigned char *chunk_end(unsigned char *t, unsigned char *q)
{
    return put32(q, crc(0xffffffffUL, t, q - t) ^ 0xffffffffUL);
}

static int shift_of(unsigned long mask)
{
    int s = 0;
    while (mask && !(mask & 1)) { mask >>= 1; s++; }
    return s;
}

/* The image as PNG: 8-bit RGB rows, filter 0, in stored (uncompressed) deflate blocks. */
static unsigned char *png(XImage *im, size_t *size)
{
    size_t raw = (size_t)im->height * (1 + 3 * (size_t)im->width), blocks = (raw + 65534) / 65535;
    unsigned char *out = malloc(8 + 25 + 12 + 6 + raw + 5 * blocks + 12), *q, *t, *rows, *r;
    unsigned long a = 1, b = 0, c, k, px;
    int x, y, sh[3];
    unsigned long mask[3];
    size_t i, n, done;

    rows = malloc(raw);
    if (!out || !rows) return NULL;
    mask[0] = im->red_mask; mask[1] = im->green_mask; mask[2] = im->blue_mask;
    for (i = 0; i < 3; i++) sh[i] = shift_of(mask[i]);
    for (r = rows, y = 0; y < im->height; y++) {
        *r++ = 0;
        for (x = 0; x < im->width; x++) {
            px = im->f.get_pixel(im, x, y);
            for (i = 0; i < 3; i++)
                *r++ = mask[i] ? ((px & mask[i]) >> sh[i]) * 255 / (mask[i] >> sh[i]) : 0;
        }
    }
    for (k = 0; k < 256; k++) {
        for (c = k, i = 0; i < 8; i++) c = c & 1 ? 0xedb88320UL ^ (c >> 1) : c >> 1;
        crc_table[k] = c;
    }
    memcpy(out, "\x89PNG\r\n\x1a\n", 8);
    t = chunk(out + 8, "IHDR", 13) - 4;
    q = put32(put32(t + 4, im->width), im->height);
    memcpy(q, "\x08\x02\0\0\0", 5);
    q = chunk_end(t, q + 5);
    t = chunk(q, "IDAT", 2 + raw + 5 * blocks + 4) - 4;
    q = t + 4;
    *q++ = 0x78; *q++ = 0x01;
    for (done = 0; done < raw; done += n) {
        n = raw - done > 65535 ? 65535 : raw - done;
        *q++ = done + n == raw;
        *q++ = n & 0xff; *q++ = n >> 8; *q++ = ~n & 0xff; *q++ = (~n >> 8) & 0xff;
        memcpy(q, rows + done, n);
        q += n;
    }
    for (i = 0; i < raw; i++) { a = (a + rows[i]) % 65521; b = (b + a) % 65521; }
    q = chunk_end(t, put32(q, (b << 16) | a));
    t = chunk(q, "IEND", 0) - 4;
    q = chunk_end(t, t + 4);
    free(rows);
    *size = q - out;
    return out;
}

int main(int argc, char **argv)
{
    Display *d = XOpenDisplay(NULL);
    Window root, win, owner, r;
    Atom clipboard, targets, image_png, list[2];
    XImage *im;
    XEvent ev, reply;
    unsigned char *data;
    size_t size;
    int x, y, scr, ready = argc > 2 ? atoi(argv[2]) : -1, null;
    unsigned int w, h, bw, depth;

    if (!d || argc < 2) return 1;
    root = XDefaultRootWindow(d);
    scr = XDefaultScreen(d);
    win = strcmp(argv[1], "window") == 0 ? active_window(d, root) : root;
    /* what is on the screen over that window, as Print Screen takes it */
    if (!XGetGeometry(d, win, &r, &x, &y, &w, &h, &bw, &depth)) return 1;
    XTranslateCoordinates(d, win, root, 0, 0, &x, &y, &r);
    if (x < 0) { w += x; x = 0; }
    if (y < 0) { h += y; y = 0; }
    if (x + (int)w > XDisplayWidth(d, scr)) w = XDisplayWidth(d, scr) - x;
    if (y + (int)h > XDisplayHeight(d, scr)) h = XDisplayHeight(d, scr) - y;
    im = XGetImage(d, root, x, y, w, h, ~0UL, ZPIXMAP);
    if (!im || !(data = png(im, &size))) return 1;
    im->f.destroy_image(im);

    clipboard = XInternAtom(d, "CLIPBOARD", 0);
    targets = XInternAtom(d, "TARGETS", 0);
    image_png = XInternAtom(d, "image/png", 0);
    owner = XCreateSimpleWindow(d, root, 0, 0, 1, 1, 0, 0, 0);
    XSetSelectionOwner(d, clipboard, owner, 0);
    if (XGetSelectionOwner(d, clipboard) != owner) return 1;
    XFlush(d);
    if (fork() != 0) _exit(0);
    setsid();
    null = open("/dev/null", O_RDWR);
    dup2(null, 0); dup2(null, 1); dup2(null, 2);
    if (ready >= 0) { if (write(ready, "1", 1) < 0) return 1; close(ready); }

    for (;;) {
        XNextEvent(d, &ev);
        if (ev.type == SELECTION_CLEAR) return 0;
        if (ev.type != SELECTION_REQUEST) continue;
        memset(&reply, 0, sizeof reply);
        reply.notify.type = SELECTION_NOTIFY;
        reply.notify.send_event = 1;
        reply.notify.display = d;
        reply.notify.requestor = ev.request.requestor;
        reply.notify.selection = ev.request.selection;
        reply.notify.target = ev.request.target;
        reply.notify.time = ev.request.time;
        if (!ev.request.property) ev.request.property = ev.request.target;
        if (ev.request.target == targets) {
            list[0] = targets;
            list[1] = image_png;
            XChangeProperty(d, ev.request.requestor, ev.request.property, XA_ATOM, 32, 0, (unsigned char *)list, 2);
            reply.notify.property = ev.request.property;
        } else if (ev.request.target == image_png) {
            XChangeProperty(d, ev.request.requestor, ev.request.property, image_png, 8, 0, data, (int)size);
            reply.notify.property = ev.request.property;
        }
        XSendEvent(d, ev.request.requestor, 0, 0, &reply);
        XFlush(d);
    }
}
#endif
