/* Stand-in for the Windows Shell32 function that modDownloadFolder calls (SHGetKnownFolderPath),
 * built as libShell32.so. It knows one folder, Downloads: $HOME/Downloads, made when missing as
 * a Windows profile always has it. The path is UTF-16 in memory that Marshal.FreeCoTaskMem frees. */
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>

typedef struct { unsigned int d1; unsigned short d2, d3; unsigned char d4[8]; } GUID;

static const GUID downloads = { 0x374DE290, 0x123F, 0x4565, { 0x91, 0x64, 0x39, 0xC4, 0x92, 0x5E, 0x46, 0x7B } };

int SHGetKnownFolderPath(const GUID *id, unsigned int flags, void *token, unsigned short **path)
{
    const char *home = getenv("HOME");
    char folder[4096];
    size_t i, n;
    (void)flags; (void)token;
    *path = NULL;
    if (!home || memcmp(id, &downloads, sizeof(GUID)) != 0) return (int)0x80004005; /* E_FAIL */
    n = strlen(home) + strlen("/Downloads");
    if (n >= sizeof folder) return (int)0x80004005;
    strcpy(folder, home);
    strcat(folder, "/Downloads");
    mkdir(folder, 0755);
    *path = malloc((n + 1) * sizeof(unsigned short));
    for (i = 0; i <= n; i++) (*path)[i] = (unsigned char)folder[i];
    return 0;
}
