/* Plain stand-in for the live-update DLL (launchLiveUpdate), the maker's update service: no
   update is looked for, and FALSE (nothing launched) is returned. */
#include <stdint.h>

int32_t launchLiveUpdate(int32_t nProductName, int32_t bReqOrAuto, int32_t langId, int16_t sublangId,
                         const uint16_t *szVersionNumber, int32_t nSpNumber, const uint16_t *szRegPath,
                         int32_t nAcadVersion, void *pParentWindow)
{
    return 0;
}
