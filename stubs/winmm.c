/*
 * Stand-in for the Windows DLL winmm.dll, which is not to be had off Windows.
 * Form57.Wait declares timeGetTime from "winmm.dll" and reads it as a 32-bit DWORD;
 * the build compiles this file into libwinmm.so beside part.exe, where Mono finds it.
 * timeGetTime: milliseconds from a monotonic clock.
 */
#include <stdint.h>
#include <time.h>

uint32_t timeGetTime(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return (uint32_t)((int64_t)ts.tv_sec * 1000 + ts.tv_nsec / 1000000);
}
