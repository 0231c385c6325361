/* Stand-in for the Windows capture driver library avicap32.dll: it reports two
   stand-in cameras and captures nothing. Built as libavicap32.so. */
#include <stdio.h>

int capGetDriverDescriptionA(unsigned short wDriver, char *lpszName, int cbName,
                             char *lpszVer, int cbVer)
{
    if (wDriver > 1)
        return 0;
    snprintf(lpszName, cbName, "Stand-in Camera %u", wDriver);
    snprintf(lpszVer, cbVer, "Version 1.0");
    return 1;
}
