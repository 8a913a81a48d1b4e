/* Plain stand-in for HHCtrl.ocx, the Windows help viewer: HtmlHelpA opens no viewer here and
   returns 0, the null window Windows returns when none was opened. */
#include <stdint.h>

int32_t HtmlHelpA(void *hWndCaller, const char *pszFile, int32_t uCommand, intptr_t dwData)
{
    return 0;
}
