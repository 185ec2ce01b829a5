/* Stand-in for HTML Help (hhctrl.ocx): HtmlHelpA alone, as frmMain declares it. Mono loads it
 * for "hhctrl.ocx" from LD_LIBRARY_PATH. For HH_DISPLAY_TOPIC it turns the Windows-style path
 * of the help file into this machine's form and, when the file is there, hands it and the topic
 * on to the CHM viewer xchm, started in the background. */
#include <spawn.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>

#define HH_DISPLAY_TOPIC 0

extern char **environ;

int HtmlHelpA(int hwndCaller, const char *pszFile, int uCommand, const char *dwData)
{
    char *path, *p, *url;
    char *argv[3];
    pid_t pid;
    int ok;
    (void)hwndCaller;

    if (uCommand != HH_DISPLAY_TOPIC || !pszFile)
        return 0;
    path = strdup(pszFile);
    for (p = path; *p; p++)
        if (*p == '\\')
            *p = '/';
    if (access(path, R_OK) != 0) {
        free(path);
        return 0;
    }
    url = malloc(strlen(path) + strlen(dwData ? dwData : "") + 16);
    if (dwData && *dwData)
        sprintf(url, "file:%s#xchm:/%s", path, dwData);
    else
        strcpy(url, path);
    argv[0] = "xchm";
    argv[1] = url;
    argv[2] = NULL;
    /* Else wxWidgets maps .htm to application/xhtml+xml, and xchm shows the topic as source. */
    setenv("wx_filesys_no_mimetypesmanager", "1", 1);
    ok = posix_spawnp(&pid, "xchm", NULL, NULL, argv, environ) == 0;
    free(url);
    free(path);
    return ok ? (int)pid : 0;
}
