/* Workaround for libgdiplus, not part of the program: GDI+ image load and save open their files
 * with fopen, which MONO_IOMAP does not reach, so a backslash path such as
 * "...\AppsAllowed\Paint32.png" would name one file in the parent folder. Preloaded by
 * mono-env.sh, this fopen turns the backslashes into slashes first. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

FILE *fopen(const char *path, const char *mode) {
    static FILE *(*real_fopen)(const char *, const char *);
    if (real_fopen == NULL) real_fopen = (FILE *(*)(const char *, const char *))dlsym(RTLD_NEXT, "fopen");
    if (path == NULL || strchr(path, '\\') == NULL) return real_fopen(path, mode);
    char *unix_path = strdup(path);
    for (char *c = unix_path; *c; c++)
        if (*c == '\\') *c = '/';
    FILE *file = real_fopen(unix_path, mode);
    free(unix_path);
    return file;
}
