/* Stand-in for the Windows DLLs dwmapi, uxtheme and user32, which exist only on Windows.
   Built by gcc into libdwmapi.so, libuxtheme.so and libuser32.so beside the programs, so that
   Mono finds the calls the two programs make. There is no desktop window manager, theme or
   window list here: each call answers as Windows does when it has nothing to do, 0 and no text. */
#include <stdint.h>

/* dwmapi */
int DwmExtendFrameIntoClientArea(void *hwnd, void *margins) { return 0; }

/* uxtheme */
int SetWindowTheme(void *hwnd, void *subAppName, void *subIdList) { return 0; }

/* user32: no other window receives the message */
intptr_t SendMessageA(int hwnd, int msg, int wparam, int lparam) { return 0; }

/* user32: Mono's Bitmap.GetHicon makes no Windows icon, so there is none to destroy */
int DestroyIcon(void *icon) { return 0; }

/* user32: no foreground window, no window at a point */
int GetForegroundWindow(void) { return 0; }
int WindowFromPoint(int x, int y) { return 0; }

/* user32: every window's title is empty */
int GetWindowTextLength(int hwnd) { return 0; }
int GetWindowTextLengthA(int hwnd) { return 0; }
int GetWindowTextLengthW(int hwnd) { return 0; }
int GetWindowTextA(int hwnd, char *text, int count) { if (count > 0) text[0] = 0; return 0; }
int GetWindowText(int hwnd, char *text, int count) { return GetWindowTextA(hwnd, text, count); }
int GetWindowTextW(int hwnd, uint16_t *text, int count) { if (count > 0) text[0] = 0; return 0; }
