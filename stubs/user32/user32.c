/* Stand-in: the two Windows window-manager calls of "user32.dll" that 017_LAC makes when its wizard starts
   (LicenseActivationComponent.Start), for Linux/Mono where no user32 exists. This stand-in knows no windows
   of other programs: FindWindowA finds none and SetForegroundWindow brings nothing to the front. */
#include <stddef.h>

void *FindWindowA(const char *class_name, const char *window_name) { return NULL; }

int SetForegroundWindow(void *window) { return 0; }
