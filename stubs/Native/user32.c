/* Stand-in for user32.dll, the Windows window manager, as the VB programs Declare it:
   GetClassLongA, which the start (TestModeMiseAuPoint) asks for the module of the main window's
   class. The windows themselves are Mono's Windows Forms. */
#include <stdint.h>
#include "winstubs.h"

#define GCL_HMODULE (-16)

int32_t GetClassLongA(int32_t hWnd, int32_t nIndex)
{
    /* Every window of the program belongs to its own exe. */
    if (nIndex == GCL_HMODULE) return MAIN_MODULE;
    return 0;
}
