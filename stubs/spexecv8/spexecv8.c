/* Stand-in: the native SafeNet licence library "spexecv8.dll" (not to be had) for Linux/Mono.
   It holds only the exports that GalleNix (License.vb, NativeMethods.vb) and LAC (BL/SafenetLib.cs)
   call, and it ALWAYS refuses: no licence is found, no licence is written, no server is known.
   It never fills the challenge response, makes no key and lets nothing pass the check. */
#include <string.h>

#define NO_LICENCE "No licence: the licence library is a stand-in that always refuses."

static void put(char *buffer, size_t size, const char *text)
{
    if (buffer == 0) return;
    strncpy(buffer, text, size - 1);
    buffer[size - 1] = 0;
}

/* 0 = no licence found (neither Full nor Demo/Trial). */
int CheckSafenetLicenseCapSA(const char *feature, const char *reserved1, int reserved2, int challenge, int network_license,
                             int *response, int *lic_type, void *time_left, char *lock_code, char *errorstr, int *capacity)
{
    put(errorstr, 100, NO_LICENCE);
    return 0;
}

int get_licenseinfov8Ext(const char *feature, const char *reserved1, int reserved2, int challenge,
                         int *response, int *lic_type, void *time_left, char *lock_code, char *errorstr)
{
    put(errorstr, 100, NO_LICENCE);
    return 0;
}

int GetCapacityLicense(const char *feature, const char *reserved1, int challenge, int required_capacity, int *response,
                       int *lic_type, int *time_left, char *lock_code, char *errorstr, int *actual_capacity)
{
    put(errorstr, 100, NO_LICENCE);
    return 0;
}

/* 0 = no corporate licence. */
int CheckCorporateLicense(void *feature, void *version, int *splash_required) { return 0; }

/* Non-zero = failed: the activation code is never accepted. */
int WriteLicenseFile(const char *activation_code, const char *product, const char *version, char *locking_code, char *return_string)
{
    put(return_string, 512, "Activation refused: " NO_LICENCE);
    return 1;
}

int GetLockingCode(char *lock_code) { return 1; }
int GetServerList(const char *feature, const char *version, char *server_list) { return 1; }
int GetServerNameFromFile(const char *feature, const char *version, char *server) { return 1; }
int SetServerNameFile(const char *server) { return 1; }
int AddLicensetoServer(const char *licence, const char *server) { return 1; }
int DeleteLicenseFromServer(const char *feature, const char *version, int capacity, const char *server, char *licence) { return 1; }
int ReleaseLicense(void) { return 0; }
