/* Stand-in for two parts of Windows that Mono lacks here, preloaded into Mono by stubs/start:
   - the Windows version: uname reports the release 6.1.7601, so Environment.OSVersion (and with
     it Hellfa.Winndohß_Außgahbe) gives Windows 7, "6.1";
   - the Windows shell opening a document with its program: Mono 6.8 refuses to start a file
     without execute permission and never reaches its xdg-open fallback, so such a file counts as
     startable here and is handed to the xdg-open found on PATH.
   It takes itself out of LD_PRELOAD at load, so the programs Mono starts see the real system. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <sys/utsname.h>
#include <unistd.h>

__attribute__((constructor)) static void winver_unset(void) { unsetenv("LD_PRELOAD"); }

int uname(struct utsname *buf)
{
    int (*real_uname)(struct utsname *) = (int (*)(struct utsname *))dlsym(RTLD_NEXT, "uname");
    int rc = real_uname(buf);
    if (rc == 0)
        strcpy(buf->release, "6.1.7601");
    return rc;
}

static int (*real_access)(const char *, int);

static int document(const char *path)
{
    struct stat st;
    return stat(path, &st) == 0 && S_ISREG(st.st_mode) && real_access(path, R_OK) == 0
        && real_access(path, X_OK) != 0;
}

int access(const char *path, int mode)
{
    if (!real_access)
        real_access = (int (*)(const char *, int))dlsym(RTLD_NEXT, "access");
    if (mode == X_OK && document(path))
        return 0;
    return real_access(path, mode);
}

int execve(const char *path, char *const argv[], char *const envp[])
{
    int (*real_execve)(const char *, char *const[], char *const[]) =
        (int (*)(const char *, char *const[], char *const[]))dlsym(RTLD_NEXT, "execve");
    const char *search = getenv("PATH");
    if (access(path, R_OK) == 0 && document(path) && search) {
        char full[4096], *dirs = strdup(search), *dir;
        int count = 0;
        while (argv[count])
            count++;
        char **opener = calloc(count + 2, sizeof(char *));
        opener[0] = "xdg-open";
        opener[1] = (char *)path;
        for (int i = 1; i < count; i++)
            opener[i + 1] = argv[i];
        for (dir = strtok(dirs, ":"); dir; dir = strtok(NULL, ":")) {
            snprintf(full, sizeof full, "%s/xdg-open", dir);
            if (real_access(full, X_OK) == 0)
                return real_execve(full, opener, envp);
        }
    }
    return real_execve(path, argv, envp);
}
