/* Stand-in for winmm.dll's timeGetTime, which Mono loads here as libwinmm.so:
   milliseconds of a monotonic clock. */
#include <time.h>

unsigned int timeGetTime(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return (unsigned int)(ts.tv_sec * 1000u + ts.tv_nsec / 1000000);
}
