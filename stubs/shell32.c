/* Stand-in for Windows' shell32.dll, built into libshell32.so beside the player on Linux. It
 * exports SHFileOperationA alone, with the layout that frmMain's SHFILEOPSTRUCT declares, and
 * handles FO_DELETE alone: each named file is moved into the user's trash folder,
 * ~/.local/share/Trash/files, which is made if missing. It returns 0, or non-zero when it cannot. */
#include <errno.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <unistd.h>

#define FO_DELETE 3

typedef struct {
    int hwnd;
    int wFunc;
    const char *pFrom; /* names, each ended by a null, the list by a second null */
    const char *pTo;
    short fFlags;
    int fAnyOperationsAborted;
    int hNameMappings;
    const char *lpszProgressTitle;
} SHFILEOPSTRUCTA;

int SHFileOperationA(SHFILEOPSTRUCTA *op)
{
    const char *home = getenv("HOME");
    char trash[4096], target[4096];
    if (op->wFunc != FO_DELETE || !home)
        return 1;
    const char *parts[] = {"/.local", "/.local/share", "/.local/share/Trash", "/.local/share/Trash/files"};
    for (int i = 0; i < 4; i++) {
        snprintf(trash, sizeof trash, "%s%s", home, parts[i]);
        if (mkdir(trash, 0700) != 0 && errno != EEXIST)
            return 1;
    }
    for (const char *name = op->pFrom; *name; name += strlen(name) + 1) {
        const char *base = strrchr(name, '/') ? strrchr(name, '/') + 1 : name;
        snprintf(target, sizeof target, "%s/%s", trash, base);
        for (int i = 1; access(target, F_OK) == 0; i++)
            snprintf(target, sizeof target, "%s/%s.%d", trash, base, i);
        if (rename(name, target) != 0)
            return 1;
    }
    return 0;
}
