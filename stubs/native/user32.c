/*
 * Stand-in for the window manager calls of user32.dll that 004 declares (Class_Fenster.vb
 * AnimateWindow; Form_KurseManuell.vb FindWindow, GetWindowRect, SetWindowPos;
 * Form_Wertpapier SetWindowPos). Built as libuser32.so beside the programs, where Mono finds
 * it before its own support library. Under Mono's WinForms there are no Win32 windows: nothing
 * is animated or moved, and the callers show, hide and place their forms themselves.
 */
#include <stdint.h>
#include <string.h>

typedef struct { int32_t Left, Top, Right, Bottom; } RECT;

/* no animation; reports success, the caller then shows or hides the form */
int AnimateWindow(int hwnd, int time, int flags)
{
    return 1;
}

/* no Win32 window exists to be found */
void *FindWindow(const void *lpClassName, const void *lpWindowName)
{
    return NULL;
}

/* no Win32 window: fails with an empty rectangle */
int GetWindowRect(void *hwnd, RECT *lpRect)
{
    if (lpRect) memset(lpRect, 0, sizeof(RECT));
    return 0;
}

/* the window keeps its place; reports success (both the Long and the IntPtr declarations) */
int64_t SetWindowPos(int64_t hwnd, int64_t after, int64_t x, int64_t y, int64_t cx, int64_t cy, int64_t flags)
{
    return 1;
}
