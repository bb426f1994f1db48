/* Stand-in: the two Windows window-manager calls of "user32.dll" that LAC makes when its wizard starts
   (LicenseActivationComponent.Start), for Linux/Mono where no user32 exists. This stand-in knows no windows
   of other programs: FindWindowA finds none and SetForegroundWindow brings nothing to the front. */
#include <stddef.h>

void *FindWindowA(const char *class_name, const char *window_name) { return NULL; }

int SetForegroundWindow(void *window) { return 0; }

/* The window-fade calls of GalleNix (WindowControl.FadeIn/FadeOut, as FormMain opens and closes). With no
   layered windows here, the rectangle is empty, no style is read or set and nothing is redrawn. */
typedef struct { int left, top, right, bottom; } RECT;

int GetWindowRect(void *window, RECT *rect) { rect->left = rect->top = rect->right = rect->bottom = 0; return 0; }

int GetWindowLong(void *window, int index) { return 0; }

int SetWindowLong(void *window, int index, int value) { return 0; }

int SetLayeredWindowAttributes(void *window, unsigned int key, unsigned char alpha, unsigned int flags) { return 0; }

int RedrawWindow(void *window, RECT *update, void *region, unsigned int flags) { return 0; }

/* SendMessage: the one message the callers send is WM_SETREDRAW (0x0B), around batches of changes in KeyboardDesigner's keyboard
   designer (SuspandPaint/ResumePaint). Mono's windows are drawn by Mono, which keeps no such flag: what changes in a
   batch is drawn as it changes, and the callers invalidate the whole control when they resume. A window returns 0
   when it has processed WM_SETREDRAW, the answer the callers wait for before they count drawing as suspended. */
void *SendMessage(void *window, int message, void *wparam, void *lparam) { return NULL; }
