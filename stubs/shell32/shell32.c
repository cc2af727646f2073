/*
 * Stand-in for the Windows shell32.dll, built as libshell32.so so that Mono finds it for
 * MyControls.ShellAPI's <DllImport("shell32.dll")>. It holds SHGetFolderPath only, the one
 * shell32 function that the suite calls (JudoTimerMessaging's WriteLog thread and
 * RulesBase.GetRulesFileName). It answers this machine's real folder for the CSIDL asked.
 *
 * ShellAPI declares pszPath as a StringBuilder without CharSet, so Mono passes an ANSI buffer,
 * which is UTF-8 on Linux; the path is written there as UTF-8, at most MAX_PATH bytes.
 */
#include <errno.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>

#define MAX_PATH 260
#define S_OK 0
#define E_FAIL ((int)0x80004005)
#define E_INVALIDARG ((int)0x80070057)

#define CSIDL_PERSONAL 0x05
#define CSIDL_APPDATA 0x1A
#define CSIDL_LOCAL_APPDATA 0x1C
#define CSIDL_COMMON_APPDATA 0x23
#define CSIDL_FLAG_CREATE 0x8000

/* $var when it is set and absolute, else $HOME/fallback. */
static int xdg_dir(char *out, size_t size, const char *var, const char *fallback)
{
    const char *v = getenv(var);
    if (v && v[0] == '/')
        return snprintf(out, size, "%s", v);
    const char *home = getenv("HOME");
    if (!home || !home[0])
        return -1;
    return fallback[0] ? snprintf(out, size, "%s/%s", home, fallback) : snprintf(out, size, "%s", home);
}

/* mkdir -p */
static int make_dirs(char *path)
{
    for (char *p = path + 1; *p; p++) {
        if (*p == '/') {
            *p = 0;
            if (mkdir(path, 0700) != 0 && errno != EEXIST) { *p = '/'; return -1; }
            *p = '/';
        }
    }
    return (mkdir(path, 0700) == 0 || errno == EEXIST) ? 0 : -1;
}

int SHGetFolderPath(void *hwndOwner, int nFolder, void *hToken, int dwFlags, char *pszPath)
{
    char path[MAX_PATH];
    int n;
    (void)hwndOwner; (void)hToken; (void)dwFlags;
    if (!pszPath)
        return E_INVALIDARG;
    pszPath[0] = 0;
    switch (nFolder & ~CSIDL_FLAG_CREATE) {
    case CSIDL_APPDATA:        n = xdg_dir(path, sizeof path, "XDG_CONFIG_HOME", ".config"); break;
    case CSIDL_LOCAL_APPDATA:  n = xdg_dir(path, sizeof path, "XDG_DATA_HOME", ".local/share"); break;
    case CSIDL_PERSONAL:       n = xdg_dir(path, sizeof path, "XDG_DOCUMENTS_DIR", ""); break;
    case CSIDL_COMMON_APPDATA: n = snprintf(path, sizeof path, "/usr/share"); break;
    default: return E_INVALIDARG;
    }
    if (n < 0 || n >= MAX_PATH)
        return E_FAIL;
    if ((nFolder & CSIDL_FLAG_CREATE) && make_dirs(path) != 0)
        return E_FAIL;
    memcpy(pszPath, path, (size_t)n + 1);
    return S_OK;
}
