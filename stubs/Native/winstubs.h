/* Stand-in for the Windows DLLs that the VB programs call through Declare (see each .c file):
   what the files of libwinstubs.so share. */
#ifndef WINSTUBS_H
#define WINSTUBS_H
#include <stddef.h>

/* Module handle of the program's own exe, as GetClassLong(GCL_HMODULE) gives it. */
#define MAIN_MODULE 0x400000

/* Turns a path the program built with backslashes into a Linux path. */
void win_path(const char *in, char *out, size_t size);
/* Full path of the program's exe (the main assembly Mono runs), or "" if unknown. */
const char *main_module_path(void);

#endif
