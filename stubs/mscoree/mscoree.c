/* Stand-in for mscoree.dll (a Windows DLL that Mono does not have): GetCORSystemDirectory only,
   for SYNOLIAInstallerLibrary's Installer1. Mono maps mscoree.dll here through the assembly's .config.
   It answers the folder of the running Mono framework (its root dir + /mono/4.5/), in UTF-16. */
#include <string.h>

extern const char *mono_assembly_getrootdir(void);

int GetCORSystemDirectory(unsigned short *buffer, int bufferLength, int *length)
{
    const char *root = mono_assembly_getrootdir();
    const char *tail = "/mono/4.5/";
    int n = 0;
    const char *parts[2] = { root ? root : "", tail };
    for (int p = 0; p < 2; p++)
        for (const char *c = parts[p]; *c; c++) {
            if (n + 1 >= bufferLength)
                return 0x8007007A; /* ERROR_INSUFFICIENT_BUFFER as an HRESULT */
            buffer[n++] = (unsigned char)*c;
        }
    buffer[n] = 0;
    *length = n + 1;
    return 0;
}
