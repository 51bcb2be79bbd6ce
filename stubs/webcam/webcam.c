/* Stand-in for the webcam and its Windows driver: the Video for Windows functions of avicap32.dll and
 * the window functions of user32.dll that TelleLix declares (005_TelleLix/src/capture.vb). There is no
 * camera and no window here: one device is listed, the capture "window" is a handle number that the
 * WM_CAP_* messages, SetWindowPos and DestroyWindow accept, and WM_CAP_FILE_SAVEDIB writes a blank
 * 640x480 24-bit BMP to the path it is given. Mono reaches it through the dllmap in TelleLix.exe.config.
 * Build: gcc -shared -fPIC -o bin/libwebcam.so stubs/webcam/webcam.c
 */
#include <stdint.h>
#include <stdio.h>
#include <string.h>

#define WM_CAP_FILE_SAVEDIB      0x419
#define WM_CAP_DRIVER_CONNECT    0x40A
#define WM_CAP_DRIVER_DISCONNECT 0x40B
#define WM_CAP_SET_PREVIEW       0x432
#define WM_CAP_SET_PREVIEWRATE   0x434
#define WM_CAP_SET_SCALE         0x435

#define WIDTH  640
#define HEIGHT 480

static int32_t window;    /* the open capture window, 0 when none */
static int32_t last = 0x100;
static int connected;

static void put32(unsigned char *p, uint32_t v)
{
    p[0] = v; p[1] = v >> 8; p[2] = v >> 16; p[3] = v >> 24;
}

/* Writes a black 640x480 24-bit bitmap; the Windows path's backslashes become slashes. */
static int save_dib(const char *winpath)
{
    char path[4096];
    unsigned char head[54] = { 'B', 'M' }, row[WIDTH * 3] = { 0 };
    size_t i;
    FILE *f;
    int y;

    if (winpath == NULL || strlen(winpath) >= sizeof path) return 0;
    for (i = 0; winpath[i]; i++) path[i] = winpath[i] == '\\' ? '/' : winpath[i];
    path[i] = 0;
    put32(head + 2, sizeof head + sizeof row * HEIGHT);
    put32(head + 10, sizeof head);
    put32(head + 14, 40);
    put32(head + 18, WIDTH);
    put32(head + 22, HEIGHT);
    head[26] = 1;
    head[28] = 24;
    put32(head + 34, sizeof row * HEIGHT);
    f = fopen(path, "wb");
    if (f == NULL) return 0;
    fwrite(head, 1, sizeof head, f);
    for (y = 0; y < HEIGHT; y++) fwrite(row, 1, sizeof row, f);
    return fclose(f) == 0;
}

int32_t capGetDriverDescriptionA(int16_t index, char *name, int32_t cbName, char *ver, int32_t cbVer)
{
    if (index != 0) return 0;
    snprintf(name, cbName, "%s", "Webcam (stand-in)");
    snprintf(ver, cbVer, "%s", "1.0");
    return 1;
}

int32_t capCreateCaptureWindowA(const char *title, int32_t style, int32_t x, int32_t y,
                                int32_t width, int32_t height, int32_t parent, int32_t id)
{
    window = ++last;
    connected = 0;
    return window;
}

int32_t SendMessageA(int32_t hwnd, uint32_t msg, int32_t wparam, intptr_t lparam)
{
    if (hwnd == 0 || hwnd != window) return 0;
    switch (msg) {
    case WM_CAP_DRIVER_CONNECT:
        connected = wparam == 0;
        return connected;
    case WM_CAP_DRIVER_DISCONNECT:
        if (!connected) return 0;
        connected = 0;
        return 1;
    case WM_CAP_SET_PREVIEW:
    case WM_CAP_SET_PREVIEWRATE:
    case WM_CAP_SET_SCALE:
        return connected;
    case WM_CAP_FILE_SAVEDIB:
        return connected && save_dib((const char *)lparam);
    }
    return 0;
}

int32_t SetWindowPos(int32_t hwnd, int32_t after, int32_t x, int32_t y, int32_t cx, int32_t cy, int32_t flags)
{
    return hwnd != 0 && hwnd == window;
}

int32_t DestroyWindow(int32_t hwnd)
{
    if (hwnd == 0 || hwnd != window) return 0;
    window = 0;
    connected = 0;
    return 1;
}
