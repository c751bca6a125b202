/* Stands in for kernel32.dll (Windows): DeleteFile, CopyFile and MoveFile as the program declares
   them. For "Declare Auto" Mono on Linux binds the plain names and passes UTF-8 strings.
   Windows-style paths: each '\' becomes '/'. Nonzero return means success, as in Win32. */
#include <errno.h>
#include <fcntl.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <unistd.h>

static char *unix_path(const char *path)
{
    char *s = strdup(path), *c;
    for (c = s; *c; c++)
        if (*c == '\\') *c = '/';
    return s;
}

/* Copies a regular file; with fail_if_exists an existing target is left alone. */
static int copy(const char *src, const char *dst, int fail_if_exists)
{
    struct stat st, dt;
    char buf[65536];
    ssize_t n = -1;
    int in, out, ok;
    if ((in = open(src, O_RDONLY)) < 0) return 0;
    if (fstat(in, &st) || !S_ISREG(st.st_mode) || (stat(dst, &dt) == 0 && dt.st_dev == st.st_dev && dt.st_ino == st.st_ino)
        || (out = open(dst, O_WRONLY | O_CREAT | O_TRUNC | (fail_if_exists ? O_EXCL : 0), st.st_mode & 0777)) < 0) {
        close(in);
        return 0;
    }
    while ((n = read(in, buf, sizeof buf)) > 0)
        if (write(out, buf, n) != n) { n = -1; break; }
    ok = n == 0;
    close(in);
    return close(out) == 0 && ok;
}

int DeleteFile(const char *name)
{
    char *p = unix_path(name);
    int ok = unlink(p) == 0;
    free(p);
    return ok;
}

int CopyFile(const char *existing, const char *target, int fail_if_exists)
{
    char *s = unix_path(existing), *d = unix_path(target);
    int ok = copy(s, d, fail_if_exists);
    free(s);
    free(d);
    return ok;
}

/* Fails when the target exists; a file moves across file systems by copy and delete. */
int MoveFile(const char *existing, const char *target)
{
    char *s = unix_path(existing), *d = unix_path(target);
    struct stat st;
    int ok = 0;
    if (lstat(d, &st) == 0)
        errno = EEXIST;
    else if (rename(s, d) == 0)
        ok = 1;
    else if (errno == EXDEV && copy(s, d, 1))
        ok = unlink(s) == 0;
    free(s);
    free(d);
    return ok;
}
