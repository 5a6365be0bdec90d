/*
 * Stand-in for the Windows shell (shell32.dll), which is not to be had off Windows.
 * Only the two functions that Module_getIcon imports are here. The build compiles this file
 * into libshell32.so beside the program, where Mono looks for "shell32.dll".
 */
#include <string.h>
#include <sys/stat.h>
#include <unistd.h>

/* An executable file is its own program: its path and a result above 32. An existing file that
   is not executable has no known association (31); a missing file gives 2 (file not found). */
int FindExecutable(const char *lpFile, const char *lpDirectory, char *lpResult)
{
    struct stat st;
    (void)lpDirectory;
    lpResult[0] = '\0';
    if (lpFile == NULL || stat(lpFile, &st) != 0)
        return 2;
    if (!S_ISREG(st.st_mode) || access(lpFile, X_OK) != 0)
        return 31;
    strncpy(lpResult, lpFile, 254);
    lpResult[254] = '\0';
    return 42;
}

/* The stand-in shell has no icons: hIcon stays zero and the result is 0. */
void *SHGetFileInfo(const char *pszPath, int dwFileAttributes, void *psfi, int cbFileInfo, int uFlags)
{
    (void)pszPath; (void)dwFileAttributes; (void)psfi; (void)cbFileInfo; (void)uFlags;
    return 0;
}
