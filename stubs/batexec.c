/* Stand-in for Windows' launching of .bat files: an LD_PRELOAD library for Mono's Process.Start.
 * Mono refuses a .bat because it has no run bit, and Linux cannot execute it. This library says
 * a *.bat may be executed and runs it through the stand-in command interpreter named by
 * $BAT_INTERPRETER, with the .bat as its only argument. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <unistd.h>

static int is_bat(const char *path)
{
    size_t n = path ? strlen(path) : 0;
    return n > 4 && strcasecmp(path + n - 4, ".bat") == 0;
}

int access(const char *path, int mode)
{
    static int (*real)(const char *, int);
    if (is_bat(path))
        return 0;
    if (!real)
        real = (int (*)(const char *, int))dlsym(RTLD_NEXT, "access");
    return real(path, mode);
}

int execve(const char *path, char *const argv[], char *const envp[])
{
    static int (*real)(const char *, char *const[], char *const[]);
    if (!real)
        real = (int (*)(const char *, char *const[], char *const[]))dlsym(RTLD_NEXT, "execve");
    if (is_bat(path) && getenv("BAT_INTERPRETER")) {
        char *cmd = getenv("BAT_INTERPRETER");
        char *const args[] = { cmd, (char *)path, NULL };
        return real(cmd, args, envp);
    }
    return real(path, argv, envp);
}
