/* Stand-in for the Windows kernel32 call GetProcessAffinityMask, for Mono on Linux, which has no
   kernel32. Built as libkernel32.so beside the .exe; both masks are the calling process's real
   affinity from sched_getaffinity. */
#define _GNU_SOURCE
#include <sched.h>
#include <stdint.h>

int GetProcessAffinityMask(void *hProcess, int64_t *lpProcessAffinityMask, int64_t *lpSystemAffinityMask)
{
    cpu_set_t set;
    int64_t mask = 0;
    (void)hProcess;
    if (sched_getaffinity(0, sizeof set, &set) != 0)
        return 0;
    for (int cpu = 0; cpu < 64; cpu++)
        if (CPU_ISSET(cpu, &set))
            mask |= (int64_t)1 << cpu;
    *lpProcessAffinityMask = mask;
    *lpSystemAffinityMask = mask;
    return 1;
}
