/* Stand-in for shell32.dll, the Windows shell, as the VB programs Declare it: SHFileOperationA,
   which System_Renamed.w95recycle_* calls to delete a file (FO_DELETE), into the recycle bin
   when FOF_ALLOWUNDO is set. Here the recycle bin is the desktop's trash (the freedesktop.org
   Trash folder); where the file can't be moved there, it is deleted, as Windows does on a drive
   without a bin. No confirmation box is shown.
   Mono passes pFrom's text up to its first null only, so one name arrives per call. */
#define _GNU_SOURCE
#include <errno.h>
#include <limits.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <time.h>
#include <unistd.h>
#include "winstubs.h"

#define FO_DELETE 3
#define FOF_ALLOWUNDO 0x40
#define ERROR_FILE_NOT_FOUND 2
#define ERROR_ACCESS_DENIED 5
#define ERROR_INVALID_PARAMETER 87

typedef struct {
    int32_t hWnd;
    int32_t wFunc;
    const char *pFrom;
    const char *pTo;
    int16_t fFlags;
    int32_t fAnyOperationsAborted;
    int32_t hNameMappings;
    const char *lpszProgressTitle;
} SHFILEOPSTRUCTA;

/* Moves path into the trash: files/<name> and its info/<name>.trashinfo. */
static int to_trash(const char *path)
{
    char trash[PATH_MAX], full[PATH_MAX], name[PATH_MAX], info[PATH_MAX * 3], dest[PATH_MAX * 3], when[32], *c;
    const char *data = getenv("XDG_DATA_HOME"), *base;
    time_t now = time(NULL);
    FILE *f;
    int i;
    if (data && *data) snprintf(trash, sizeof trash, "%s/Trash", data);
    else if (getenv("HOME")) snprintf(trash, sizeof trash, "%s/.local/share/Trash", getenv("HOME"));
    else return 0;
    if (!realpath(path, full)) return 0;
    for (c = trash + 1; (c = strchr(c, '/')); *c++ = '/') {
        *c = 0;
        mkdir(trash, 0700);
    }
    snprintf(info, sizeof info, "%s/files", trash);
    mkdir(trash, 0700);
    mkdir(info, 0700);
    snprintf(info, sizeof info, "%s/info", trash);
    mkdir(info, 0700);
    base = strrchr(full, '/') + 1;
    for (i = 1; ; i++) {
        if (i == 1) snprintf(name, sizeof name, "%s", base); else snprintf(name, sizeof name, "%s.%d", base, i);
        snprintf(info, sizeof info, "%s/info/%s.trashinfo", trash, name);
        if ((f = fopen(info, "wx"))) break;
        if (errno != EEXIST) return 0;
    }
    strftime(when, sizeof when, "%Y-%m-%dT%H:%M:%S", localtime(&now));
    fputs("[Trash Info]\nPath=", f);
    for (c = full; *c; c++)
        if (strchr("/-_.~", *c) || (*c >= '0' && *c <= '9') || ((*c | 32) >= 'a' && (*c | 32) <= 'z')) fputc(*c, f);
        else fprintf(f, "%%%02X", (unsigned char)*c);
    fprintf(f, "\nDeletionDate=%s\n", when);
    fclose(f);
    snprintf(dest, sizeof dest, "%s/files/%s", trash, name);
    if (rename(full, dest) == 0) return 1;
    unlink(info);
    return 0;
}

int32_t SHFileOperationA(SHFILEOPSTRUCTA *op)
{
    char path[PATH_MAX];
    op->fAnyOperationsAborted = 0;
    if (op->wFunc != FO_DELETE || !op->pFrom) return ERROR_INVALID_PARAMETER;
    win_path(op->pFrom, path, sizeof path);
    if (access(path, F_OK) != 0) return ERROR_FILE_NOT_FOUND;
    if ((op->fFlags & FOF_ALLOWUNDO) && to_trash(path)) return 0;
    return unlink(path) == 0 ? 0 : ERROR_ACCESS_DENIED;
}
