/* Stand-in for Windows CE's coredll: GetTickCount and GetModuleFileName, the two system calls
   that the forms make. */
#include <limits.h>
#include <stdint.h>
#include <time.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

/* Milliseconds from a monotonic clock. */
uint32_t GetTickCount(void)
{
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC, &t);
    return (uint32_t)(t.tv_sec * 1000u + t.tv_nsec / 1000000);
}

/* The running program's full path, with backslashes as on the controller: the first argument of
   the process that names an .exe (Mono runs it as "mono Program.exe"). Returns its length, 0 where
   it cannot be found or does not fit. */
uint32_t GetModuleFileName(void *module, char *name, int size)
{
    char args[8192], path[PATH_MAX];
    size_t n, i;
    FILE *f = fopen("/proc/self/cmdline", "rb");
    if (!f) return 0;
    n = fread(args, 1, sizeof args - 1, f);
    fclose(f);
    args[n] = 0;
    for (i = 0; i < n; i += strlen(args + i) + 1) {
        size_t len = strlen(args + i);
        if (len < 4 || strcmp(args + i + len - 4, ".exe") != 0 || !realpath(args + i, path)) continue;
        if ((int)strlen(path) >= size) return 0;
        for (len = 0; path[len]; len++) name[len] = path[len] == '/' ? '\\' : path[len];
        name[len] = 0;
        return (uint32_t)len;
    }
    return 0;
}
