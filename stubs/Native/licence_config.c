/* Stand-in for the licence DLL behind FLEX_Module.checkEnvironment (getconfig, getTerm;
   006 Flex_Module.vb). It always refuses: no zone is available (-5, the code's
   _ERR_CODE_MODULE_NOT_AVAIL), the licence type is NULL, and there is no term. */
#include <stdint.h>

#define ERR_CODE_MODULE_NOT_AVAIL (-5)

int32_t getconfig(int32_t nZone, int32_t *nSubZones)
{
    *nSubZones = 0; /* e_LicenseType.NULL */
    return ERR_CODE_MODULE_NOT_AVAIL;
}

int32_t getTerm(int32_t nZone, int32_t *nZoneCode)
{
    return ERR_CODE_MODULE_NOT_AVAIL;
}
