/*
 * Stand-in for sevLock.dll, the licence library that 004's lizenz.vb declares (called by
 * Class_Lizenz, Form_Registrierungsdialog, Form_ProgStart_Testversion, 002's Form_SI ...).
 * Built as libsevLock.so beside the programs (Mono probes that name for "sevLock.dll").
 * It always refuses and makes no key: VerifyDLL returns no verify key, IsRegistered and
 * CheckKey answer no, CreateNewKey makes none and no user data is kept, so the program's own
 * check stays in force. The calls that only report answer plainly (no start has been counted).
 * Returned strings are malloc'd; Mono frees them.
 */
#include <stdlib.h>
#include <string.h>
#include <time.h>

static int expired = 0;

int Init(const char *sUserName, const char *sOrganization, const char *sLicenseKey) { return 0; }
char *VerifyDLL(void) { return strdup(""); }
int StartUp(const char *sAppID) { return 1; }
int IsRegistered(void) { return 0; }
int CheckKey(const char *sKey) { return 0; }
char *CreateNewKey(const char *sAppID) { return strdup(""); }
char *GetUserData(int nData) { return strdup(""); }
int SetUserData(int nData, const char *sData) { return 0; }
int SaveUserData(void) { return 0; }
void ReadUserData(void) { }
int ReadKeyFile(const char *sFile, int bDeleteFile) { return 0; }
int RemoveData(int nOption) { return 1; }
int LastErrorCode(void) { return 0; }
int DaysUsed(void) { return 0; }
int StartedCount(void) { return 0; }
int HasExpired(void) { return expired; }
int SetExpired(int nExpired) { expired = nExpired; return 1; }

/* today, as yyyy-mm-dd */
char *InstallDate(void)
{
    char s[16];
    time_t t = time(NULL);
    strftime(s, sizeof s, "%Y-%m-%d", localtime(&t));
    return strdup(s);
}
