/* Stand-in for the one KERNEL32 function SelvoNix calls that Mono lacks here: Sleep(milliseconds).
   Built as libKERNEL32.so, the name Mono probes for the DLL "KERNEL32". */
#include <time.h>

void Sleep(int dwMilliseconds)
{
    struct timespec t;
    if (dwMilliseconds < 0) return;
    t.tv_sec = dwMilliseconds / 1000;
    t.tv_nsec = (long)(dwMilliseconds % 1000) * 1000000L;
    while (nanosleep(&t, &t) != 0) { }
}
