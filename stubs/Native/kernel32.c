/* Stand-in for kernel32.dll, the Windows base API, for the entry points the VB programs Declare
   and reach: the INI files (GetPrivateProfileStringA, WritePrivateProfileStringA), the exe's name
   (GetModuleFileNameA), the Windows folder (GetWindowsDirectoryA), and starting a program and
   waiting for it (CreateProcessA, WaitForSingleObject, GetExitCodeProcess, CloseHandle).
   Mono hands an Ansi Declare's strings over as UTF-8, and a ByVal String as a buffer that VB
   reads back after the call (VBByRefStr), so the INI readers write into it as on Windows. */
#define _GNU_SOURCE
#include <ctype.h>
#include <dirent.h>
#include <dlfcn.h>
#include <errno.h>
#include <limits.h>
#include <spawn.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/stat.h>
#include <sys/wait.h>
#include <time.h>
#include <unistd.h>
#include "winstubs.h"

extern char **environ;

void win_path(const char *in, char *out, size_t size)
{
    size_t i;
    for (i = 0; in[i] && i + 1 < size; i++) out[i] = in[i] == '\\' ? '/' : in[i];
    out[i] = 0;
}

const char *main_module_path(void)
{
    static char path[PATH_MAX];
    void *(*get_main)(void) = (void *(*)(void))dlsym(RTLD_DEFAULT, "mono_assembly_get_main");
    void *(*get_image)(void *) = (void *(*)(void *))dlsym(RTLD_DEFAULT, "mono_assembly_get_image");
    const char *(*get_file)(void *) = (const char *(*)(void *))dlsym(RTLD_DEFAULT, "mono_image_get_filename");
    void *assembly;
    if (!path[0] && get_main && get_image && get_file && (assembly = get_main()))
        snprintf(path, sizeof path, "%s", get_file(get_image(assembly)));
    return path;
}

/* Copies s into a caller's buffer of n characters the way the Win32 string calls do: cut to
   n - 1 characters and ended by a null. Returns the count copied. */
static int32_t copy_out(const char *s, char *buf, int32_t n)
{
    int32_t len = (int32_t)strlen(s);
    if (n <= 0) return 0;
    if (len > n - 1) len = n - 1;
    memcpy(buf, s, len);
    buf[len] = 0;
    return len;
}

/* ---------------------------------------------------------------- the Windows folder */

/* The root folder. Mono gives no system folder on Linux, so the program's GetWindowsDir, which
   takes the system folder's parent, names the root (a lone backslash): this folder says the same. */
#define WINDOWS_DIR "/"

int32_t GetWindowsDirectoryA(char *lpBuffer, int32_t uSize)
{
    if (uSize <= (int32_t)strlen(WINDOWS_DIR)) return (int32_t)strlen(WINDOWS_DIR) + 1;
    return copy_out(WINDOWS_DIR, lpBuffer, uSize);
}

/* ---------------------------------------------------------------- INI files */

/* The file's path; a name without a folder is in the Windows folder, as on Windows. */
static void ini_path(const char *file, char *path, size_t size)
{
    win_path(file, path, size);
    if (!strchr(path, '/')) {
        char name[PATH_MAX];
        snprintf(name, sizeof name, "%s", path);
        snprintf(path, size, "%s%s", WINDOWS_DIR, name);
    }
}

typedef struct { char **line; int count; } ini_t;

static char *trim(char *s)
{
    char *e;
    while (isspace((unsigned char)*s)) s++;
    e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1])) *--e = 0;
    return s;
}

static void ini_load(const char *file, ini_t *ini)
{
    char buf[4096], path[PATH_MAX];
    FILE *f;
    ini->line = NULL;
    ini->count = 0;
    ini_path(file, path, sizeof path);
    if (!(f = fopen(path, "r"))) return;
    while (fgets(buf, sizeof buf, f)) {
        buf[strcspn(buf, "\r\n")] = 0;
        ini->line = realloc(ini->line, (ini->count + 1) * sizeof(char *));
        ini->line[ini->count++] = strdup(buf);
    }
    fclose(f);
}

static int ini_save(const char *file, ini_t *ini)
{
    char path[PATH_MAX];
    FILE *f;
    int i;
    ini_path(file, path, sizeof path);
    if (!(f = fopen(path, "w"))) return 0;
    for (i = 0; i < ini->count; i++) fprintf(f, "%s\r\n", ini->line[i]);
    return fclose(f) == 0;
}

static void ini_free(ini_t *ini)
{
    int i;
    for (i = 0; i < ini->count; i++) free(ini->line[i]);
    free(ini->line);
}

/* Index of the line "[section]" (any case, blanks around), or -1. */
static int ini_section(ini_t *ini, const char *section)
{
    char buf[4096], *s, *e;
    int i;
    for (i = 0; i < ini->count; i++) {
        snprintf(buf, sizeof buf, "%s", ini->line[i]);
        s = trim(buf);
        if (*s != '[' || !(e = strchr(s, ']'))) continue;
        *e = 0;
        if (strcasecmp(trim(s + 1), section) == 0) return i;
    }
    return -1;
}

/* End of the section starting at line sec: the index of the next section's line, or count. */
static int ini_section_end(ini_t *ini, int sec)
{
    int i;
    for (i = sec + 1; i < ini->count; i++) {
        const char *s = ini->line[i];
        while (isspace((unsigned char)*s)) s++;
        if (*s == '[') break;
    }
    return i;
}

/* Index of the line "key=..." in the section starting at line sec, or -1; *value gets the
   value, blanks and one pair of enclosing quotes taken off. */
static int ini_key(ini_t *ini, int sec, const char *key, char *value, size_t size)
{
    char buf[4096], *eq, *v;
    size_t len;
    int i, end = ini_section_end(ini, sec);
    for (i = sec + 1; i < end; i++) {
        snprintf(buf, sizeof buf, "%s", ini->line[i]);
        if (!(eq = strchr(buf, '='))) continue;
        *eq = 0;
        if (strcasecmp(trim(buf), key) != 0) continue;
        v = trim(eq + 1);
        len = strlen(v);
        if (len >= 2 && (v[0] == '"' || v[0] == '\'') && v[len - 1] == v[0]) {
            v[len - 1] = 0;
            v++;
        }
        if (value) snprintf(value, size, "%s", v);
        return i;
    }
    return -1;
}

int32_t GetPrivateProfileStringA(const char *lpAppName, const char *lpKeyName, const char *lpDefault,
                                 char *lpReturnedString, int32_t nSize, const char *lpFileName)
{
    char value[4096];
    ini_t ini;
    int sec;
    ini_load(lpFileName, &ini);
    sec = ini_section(&ini, lpAppName);
    if (sec < 0 || ini_key(&ini, sec, lpKeyName, value, sizeof value) < 0) {
        /* Not there: the default (none given reads as empty), less its trailing blanks. */
        size_t n;
        if (!lpDefault) lpDefault = "";
        n = strlen(lpDefault);
        while (n && lpDefault[n - 1] == ' ') n--;
        snprintf(value, sizeof value, "%.*s", (int)n, lpDefault);
    }
    ini_free(&ini);
    return copy_out(value, lpReturnedString, nSize);
}

/* Sets section/key to lpString, creating the file, the section or the key as needed. (Mono
   passes no null string for a VB Declare: Nothing throws before the call.) */
int32_t WritePrivateProfileStringA(const char *lpAppName, const char *lpKeyName, const char *lpString,
                                   const char *lpFileName)
{
    char line[4096];
    ini_t ini;
    int sec, key, at, ok;
    ini_load(lpFileName, &ini);
    ini.line = realloc(ini.line, (ini.count + 2) * sizeof(char *));
    snprintf(line, sizeof line, "%s=%s", lpKeyName, lpString);
    if ((sec = ini_section(&ini, lpAppName)) < 0) {
        char head[4096];
        snprintf(head, sizeof head, "[%s]", lpAppName);
        ini.line[ini.count++] = strdup(head);
        ini.line[ini.count++] = strdup(line);
    } else if ((key = ini_key(&ini, sec, lpKeyName, NULL, 0)) >= 0) {
        free(ini.line[key]);
        ini.line[key] = strdup(line);
    } else {
        /* After the section's last line that is not blank. */
        at = ini_section_end(&ini, sec);
        while (at > sec + 1 && !ini.line[at - 1][strspn(ini.line[at - 1], " \t")]) at--;
        memmove(ini.line + at + 1, ini.line + at, (ini.count - at) * sizeof(char *));
        ini.line[at] = strdup(line);
        ini.count++;
    }
    ok = ini_save(lpFileName, &ini);
    ini_free(&ini);
    return ok;
}

/* ---------------------------------------------------------------- module name */

int32_t GetModuleFileNameA(int32_t hModule, char *lpFilename, int32_t nSize)
{
    const char *path = main_module_path();
    if ((hModule != 0 && hModule != MAIN_MODULE) || !path[0]) return 0;
    return copy_out(path, lpFilename, nSize);
}

/* ---------------------------------------------------------------- processes */

typedef struct { int32_t hProcess, hThread, dwProcessId, dwThreadId; } PROCESS_INFORMATION;

#define WAIT_OBJECT_0 0
#define WAIT_TIMEOUT 0x102
#define WAIT_FAILED (-1)
#define INFINITE (-1)
#define STILL_ACTIVE 259

/* The processes started and not yet closed; the handle is the process id. */
static struct { pid_t pid; int done, code; } procs[64];

static int proc_find(int32_t h)
{
    int i;
    for (i = 0; i < 64; i++)
        if (h && procs[i].pid == h) return i;
    return -1;
}

/* Reaps process i if it ended (or waits for it when block); returns whether it ended. */
static int proc_reap(int i, int block)
{
    int st;
    pid_t r;
    if (procs[i].done) return 1;
    do r = waitpid(procs[i].pid, &st, block ? 0 : WNOHANG); while (r < 0 && errno == EINTR);
    if (r != procs[i].pid) return 0;
    procs[i].done = 1;
    procs[i].code = WIFEXITED(st) ? WEXITSTATUS(st) : 128 + WTERMSIG(st);
    return 1;
}

static int is_file(const char *path)
{
    struct stat st;
    return stat(path, &st) == 0 && S_ISREG(st.st_mode);
}

/* Puts dir/name (or name) in out if that file exists, its last part matched in any case. */
static int find_in(const char *dir, const char *name, char *out, size_t size)
{
    char want[NAME_MAX + 1], *slash, *base;
    struct dirent *e;
    DIR *d;
    snprintf(out, size, "%s%s%s", dir ? dir : "", dir ? "/" : "", name);
    if (is_file(out)) return 1;
    slash = strrchr(out, '/');
    base = slash ? slash + 1 : out;
    snprintf(want, sizeof want, "%s", base);
    if (slash) *slash = 0;
    d = opendir(!slash ? "." : out[0] ? out : "/");
    if (slash) *slash = '/';
    if (!d) return 0;
    while ((e = readdir(d)) && strcasecmp(e->d_name, want) != 0) {}
    if (e) snprintf(base, size - (base - out), "%s", e->d_name);
    closedir(d);
    return e && is_file(out);
}

/* Finds a program as Windows does: ".exe" added when the name has no extension; a bare name
   looked for beside the exe, in the current folder, then on PATH; any case. */
static int find_program(const char *name, char *out, size_t size)
{
    char path[PATH_MAX], dir[PATH_MAX], dirs[8192], *base, *slash, *save = NULL, *p;
    win_path(name, path, sizeof path);
    base = strrchr(path, '/') ? strrchr(path, '/') + 1 : path;
    if (!strchr(base, '.')) strncat(path, ".exe", sizeof path - strlen(path) - 1);
    if (strchr(path, '/')) return find_in(NULL, path, out, size);
    snprintf(dir, sizeof dir, "%s", main_module_path());
    if ((slash = strrchr(dir, '/')) && (*slash = 0, find_in(dir, path, out, size))) return 1;
    if (find_in(NULL, path, out, size)) return 1;
    snprintf(dirs, sizeof dirs, "%s", getenv("PATH") ? getenv("PATH") : "");
    for (p = strtok_r(dirs, ":", &save); p; p = strtok_r(NULL, ":", &save))
        if (find_in(p, path, out, size)) return 1;
    return 0;
}

/* 1 for a .NET assembly (a PE file with a CLI header), 0 for another Windows PE, -1 otherwise. */
static int pe_kind(const char *path)
{
    unsigned char b[512];
    uint32_t pe, rva;
    size_t n;
    FILE *f = fopen(path, "rb");
    if (!f) return -1;
    n = fread(b, 1, sizeof b, f);
    fclose(f);
    if (n < 64 || b[0] != 'M' || b[1] != 'Z') return -1;
    pe = b[0x3c] | b[0x3d] << 8 | b[0x3e] << 16 | (uint32_t)b[0x3f] << 24;
    if (pe + 24 + 232 > n || memcmp(b + pe, "PE\0\0", 4) != 0) return 0;
    /* Data directory 14 (CLI header): at 208 in a PE32 optional header, 224 in PE32+. */
    pe += 24 + (b[pe + 24] == 0x0b && b[pe + 25] == 0x02 ? 224 : 208);
    rva = b[pe] | b[pe + 1] << 8 | b[pe + 2] << 16 | (uint32_t)b[pe + 3] << 24;
    return rva != 0;
}

/* Splits a Windows command line into arguments (CommandLineToArgv rules) after *p. */
static int split_args(const char *p, char **argv, int max, char *store)
{
    int argc = 0, quoted, n;
    for (;;) {
        while (*p == ' ' || *p == '\t') p++;
        if (!*p || argc >= max) return argc;
        argv[argc++] = store;
        for (quoted = 0; *p && (quoted || (*p != ' ' && *p != '\t')); ) {
            for (n = 0; *p == '\\'; p++) n++;
            if (*p == '"') {
                for (; n >= 2; n -= 2) *store++ = '\\';
                if (n) *store++ = '"'; else quoted = !quoted;
                p++;
            } else {
                for (; n; n--) *store++ = '\\';
                if (*p && (quoted || (*p != ' ' && *p != '\t'))) *store++ = *p++;
            }
        }
        *store++ = 0;
    }
}

/* Starts the program the command line names, without waiting. A .NET exe runs under this same
   mono, with its options; a Linux program runs as it is; a Windows-only program fails, as
   CreateProcess fails, with 0. */
int32_t CreateProcessA(int32_t lpApplicationName, const char *lpCommandLine, int32_t lpProcessAttributes,
                       int32_t lpThreadAttributes, int32_t bInheritHandles, int32_t dwCreationFlags,
                       int32_t lpEnvironment, int32_t lpCurrentDirectory, void *lpStartupInfo,
                       PROCESS_INFORMATION *pi)
{
    static char mono[PATH_MAX], opts[4096];
    char first[PATH_MAX], program[PATH_MAX], *argv[256], *store;
    const char *p = lpCommandLine, *end;
    int argc = 0, found = 0, i, kind, slot;
    size_t n;
    pid_t pid;
    FILE *f;

    while (*p == ' ' || *p == '\t') p++;
    if (*p == '"') {
        end = strchr(p + 1, '"');
        n = end ? (size_t)(end - p - 1) : strlen(p + 1);
        snprintf(first, sizeof first, "%.*s", (int)n, p + 1);
        found = find_program(first, program, sizeof program);
        p = end ? end + 1 : p + 1 + n;
    } else {
        /* Unquoted, the name may hold blanks: the shortest run of words that names a file. */
        for (end = p; ; end++) {
            if (*end == ' ' || *end == '\t' || !*end) {
                snprintf(first, sizeof first, "%.*s", (int)(end - p), p);
                if ((found = find_program(first, program, sizeof program)) || !*end) break;
            }
        }
        if (!found) end = p + strcspn(p, " \t");
        p = end;
    }
    if (!found || (kind = pe_kind(program)) == 0 || (kind < 0 && access(program, X_OK) != 0)) return 0;
    for (slot = 0; slot < 64 && procs[slot].pid; slot++) {}
    if (slot == 64) return 0;

    store = malloc(strlen(lpCommandLine) + sizeof opts + PATH_MAX * 2);
    if (kind == 1) {
        /* The mono running this program, and the options it was given (up to the exe). */
        if (!mono[0] && readlink("/proc/self/exe", mono, sizeof mono - 1) > 0 && (f = fopen("/proc/self/cmdline", "rb"))) {
            n = fread(opts, 1, sizeof opts - 2, f);
            fclose(f);
            opts[n] = opts[n + 1] = 0;
        }
        argv[argc++] = mono;
        for (i = strlen(opts) + 1; opts[i] == '-'; i += strlen(opts + i) + 1) argv[argc++] = opts + i;
    }
    argv[argc++] = program;
    argc += split_args(p, argv + argc, 250 - argc, store);
    argv[argc] = NULL;
    i = posix_spawn(&pid, argv[0], NULL, NULL, argv, environ);
    free(store);
    if (i != 0) return 0;
    procs[slot].pid = pid;
    procs[slot].done = 0;
    pi->hProcess = pi->dwProcessId = pid;
    pi->hThread = pi->dwThreadId = 0;
    return 1;
}

int32_t WaitForSingleObject(int32_t hHandle, int32_t dwMilliseconds)
{
    struct timespec tick = {0, 10000000};
    int i = proc_find(hHandle), waited;
    if (i < 0) return WAIT_FAILED;
    if (dwMilliseconds == INFINITE) return proc_reap(i, 1) ? WAIT_OBJECT_0 : WAIT_FAILED;
    for (waited = 0; !proc_reap(i, 0); waited += 10) {
        if (waited >= dwMilliseconds) return WAIT_TIMEOUT;
        nanosleep(&tick, NULL);
    }
    return WAIT_OBJECT_0;
}

int32_t GetExitCodeProcess(int32_t hProcess, int32_t *lpExitCode)
{
    int i = proc_find(hProcess);
    if (i < 0) return 0;
    *lpExitCode = proc_reap(i, 0) ? procs[i].code : STILL_ACTIVE;
    return 1;
}

int32_t CloseHandle(int32_t hObject)
{
    int i = proc_find(hObject);
    if (i < 0) return 0;
    procs[i].pid = 0;
    return 1;
}
