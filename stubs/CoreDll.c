/* Stand-in for Windows CE's CoreDll.Dll: only the named mutex that ModMain's single-instance
   check asks for (CreateMutexW, GetLastError). The mutex is a lock file in the temp folder that
   the process holds until it ends, so another process sees it. Build:
   gcc -shared -fPIC -o CoreDll.Dll CoreDll.c */
#include <fcntl.h>
#include <stdio.h>
#include <stdlib.h>
#include <sys/file.h>
#include <unistd.h>

#define ERROR_ALREADY_EXISTS 183

static int last_error = 0;

int CreateMutexW(void *attributes, int initial_owner, const char *name)
{
    char path[512];
    const char *tmp = getenv("TMPDIR");
    int fd;

    snprintf(path, sizeof path, "%s/%s.mutex", tmp ? tmp : "/tmp", name ? name : "");
    fd = open(path, O_RDWR | O_CREAT, 0666);
    if (fd < 0) {
        last_error = 5;
        return 0;
    }
    last_error = flock(fd, LOCK_EX | LOCK_NB) == 0 ? 0 : ERROR_ALREADY_EXISTS;
    return fd + 1;
}

int GetLastError(void)
{
    return last_error;
}
