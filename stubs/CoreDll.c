/* Stand-in for CoreDll.Dll, the Windows CE kernel, for FrmLogin's single-instance check: a named
 * mutex that a second running instance finds.  CreateMutexW takes a lock on a file named after
 * the mutex; when another holder has it, GetLastError then gives ERROR_ALREADY_EXISTS (183).  The
 * lock goes with the process that holds it. */
#include <errno.h>
#include <fcntl.h>
#include <stdio.h>
#include <stdlib.h>
#include <sys/file.h>
#include <unistd.h>

#define ERROR_ALREADY_EXISTS 183

static __thread int last_error;

int CreateMutexW(void *attributes, int initial_owner, const char *name)
{
    char path[512];
    const char *dir = getenv("TMPDIR");
    int fd;

    (void)attributes;
    (void)initial_owner;
    snprintf(path, sizeof path, "%s/coredll-mutex-%s", dir && *dir ? dir : "/tmp", name);
    fd = open(path, O_CREAT | O_RDWR | O_CLOEXEC, 0666);
    if (fd < 0) {
        last_error = errno;
        return 0;
    }
    last_error = flock(fd, LOCK_EX | LOCK_NB) == 0 ? 0 : ERROR_ALREADY_EXISTS;
    return fd + 1;
}

int GetLastError(void)
{
    return last_error;
}
