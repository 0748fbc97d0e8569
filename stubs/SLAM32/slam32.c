/* Stand-in for SLAM32.DLL, the Windows database library that SlamDB.vb declares: a Windows DLL
 * can't be loaded here. It exports, under their Alias names, only the calls sample1 makes, and
 * answers as an unregistered copy of the library: no key registers it, and every file call
 * writes nothing and reports DBFERROR_UNREGISTERED. */
#include <stdint.h>

#define DBFERROR_UNREGISTERED 20

static int32_t last_error;

/* dbfRegister: the registration (licence) check; no key passes it. */
int32_t __TDB046(const char *szKey)
{
    (void)szKey;
    last_error = DBFERROR_UNREGISTERED;
    return 0;
}

/* dbfError: the code of the last call. */
int32_t __TDB002(void)
{
    return last_error;
}

/* dbfOpen: no handle while unregistered. */
int32_t __TDB006(const char *szFile)
{
    (void)szFile;
    last_error = DBFERROR_UNREGISTERED;
    return 0;
}

/* dbfSetRecord */
int32_t __TDB026(int32_t pFile, int32_t uRecord, void *hDataPtr, int32_t uSize, int64_t *uRetRec)
{
    (void)pFile; (void)uRecord; (void)hDataPtr; (void)uSize; (void)uRetRec;
    return last_error = DBFERROR_UNREGISTERED;
}

/* dbfClose */
int32_t __TDB007(int32_t pFile)
{
    (void)pFile;
    return last_error = DBFERROR_UNREGISTERED;
}
