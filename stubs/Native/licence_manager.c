/* Stand-in for the licence-manager DLL behind Check_AS_license (004 Module_Check_AS_license.vb).
   A licence server: it always refuses. Each call returns FALSE, so acquireLicense grants no seat
   and the program ends as its code says. */
#include <stdint.h>

int32_t registerFeatureDemoEnable(const char *pFeatureName, const char *pFeatureVersion,
                                  int32_t *pCheckOutEverySeconds, const char *pDemoFileName,
                                  const char *pDialogTitle, const char *pStartDemoText,
                                  const char *pDuringDemoText, const char *pExpiredDemoText,
                                  const char *pProductName, const char *pCopyrightText,
                                  const char *pExpireDateFormat, const char *pBitmapID,
                                  const char *pDllName)
{
    return 0;
}

int32_t addCommand(const char *pAppName, const char *pCommandName, const char *pFeatureName)
{
    return 0;
}

int32_t registerApplication(const char *pAppName)
{
    return 0;
}

int32_t acquireLicense(const char *pCommandName, int16_t *iMajorVersion, int16_t *iMinorVersion)
{
    return 0;
}
