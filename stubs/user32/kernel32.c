/* Stand-in: Sleep of "kernel32.dll", the one kernel32 call on the paths MXBusiness takes as it opens its main
   window (GalleNix WindowControl's fade steps), for Linux/Mono where no kernel32 exists. */
#include <unistd.h>

void Sleep(unsigned int milliseconds) { usleep(milliseconds * 1000); }
