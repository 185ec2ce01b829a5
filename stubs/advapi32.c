/* Stand-in for Windows' registry: the three advapi32 calls that wlmGlobals declares
 * (RegOpenKeyExA, RegQueryValueExA, RegCloseKey), with 32-bit handles as declared there.
 * Mono loads it for "advapi32" as libadvapi32.so from LD_LIBRARY_PATH. It answers from the
 * .reg-style text file that WLM_REGISTRY names: "[ROOT\Key\Path]" lines, each followed by
 * "Name"="Value" lines, where \\ and \" stand for \ and ". */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

#define ERROR_SUCCESS 0
#define ERROR_FILE_NOT_FOUND 2
#define ERROR_INVALID_HANDLE 6
#define ERROR_MORE_DATA 234
#define REG_SZ 1
#define MAX_KEYS 64

static char *open_keys[MAX_KEYS];

static const char *root_name(unsigned int hkey)
{
    switch (hkey) {
    case 0x80000000u: return "HKEY_CLASSES_ROOT";
    case 0x80000001u: return "HKEY_CURRENT_USER";
    case 0x80000002u: return "HKEY_LOCAL_MACHINE";
    case 0x80000003u: return "HKEY_USERS";
    }
    if (hkey >= 1 && hkey <= MAX_KEYS)
        return open_keys[hkey - 1];
    return NULL;
}

static void chomp(char *line)
{
    size_t n = strlen(line);
    while (n > 0 && (line[n - 1] == '\n' || line[n - 1] == '\r'))
        line[--n] = '\0';
}

/* Reads a quoted string at *p into out, undoing the escapes; returns 0 when it is not one. */
static int read_quoted(const char **p, char *out, size_t size)
{
    const char *s = *p;
    size_t n = 0;
    if (*s++ != '"')
        return 0;
    while (*s && *s != '"') {
        if (*s == '\\' && s[1])
            s++;
        if (n + 1 < size)
            out[n++] = *s;
        s++;
    }
    if (*s != '"')
        return 0;
    out[n] = '\0';
    *p = s + 1;
    return 1;
}

/* Finds the key "path" in the file and, when name is not NULL, the value of that name within
 * it. Returns 1 when found. */
static int lookup(const char *path, const char *name, char *value, size_t size)
{
    const char *file = getenv("WLM_REGISTRY");
    FILE *f;
    char line[4096], text[4096];
    int in_key = 0, found = 0;

    if (!file || !(f = fopen(file, "r")))
        return 0;
    while (!found && fgets(line, sizeof line, f)) {
        chomp(line);
        if (line[0] == '[') {
            size_t n = strlen(line);
            in_key = n >= 2 && line[n - 1] == ']' && n - 2 == strlen(path)
                     && strncasecmp(line + 1, path, n - 2) == 0;
            if (in_key && !name)
                found = 1;
        } else if (in_key && name) {
            const char *p = line;
            if (read_quoted(&p, text, sizeof text) && strcasecmp(text, name) == 0 && *p++ == '='
                && read_quoted(&p, value, size))
                found = 1;
        }
    }
    fclose(f);
    return found;
}

int RegOpenKeyExA(unsigned int hKey, const char *lpSubKey, int ulOptions, int samDesired, int *phkResult)
{
    const char *root = root_name(hKey);
    char *path;
    int i;
    (void)ulOptions;
    (void)samDesired;

    if (!root)
        return ERROR_INVALID_HANDLE;
    path = malloc(strlen(root) + strlen(lpSubKey ? lpSubKey : "") + 2);
    if (lpSubKey && *lpSubKey)
        sprintf(path, "%s\\%s", root, lpSubKey);
    else
        strcpy(path, root);
    if (!lookup(path, NULL, NULL, 0)) {
        free(path);
        return ERROR_FILE_NOT_FOUND;
    }
    for (i = 0; i < MAX_KEYS && open_keys[i]; i++)
        ;
    if (i == MAX_KEYS) {
        free(path);
        return ERROR_FILE_NOT_FOUND;
    }
    open_keys[i] = path;
    *phkResult = i + 1;
    return ERROR_SUCCESS;
}

int RegQueryValueExA(unsigned int hKey, const char *lpValueName, int lpReserved, int *lpType,
                     char *lpData, int *lpcbData)
{
    const char *path = root_name(hKey);
    char value[4096];
    int size;
    (void)lpReserved;

    if (!path)
        return ERROR_INVALID_HANDLE;
    if (!lookup(path, lpValueName ? lpValueName : "", value, sizeof value))
        return ERROR_FILE_NOT_FOUND;
    size = (int)strlen(value) + 1;
    if (lpType)
        *lpType = REG_SZ;
    if (lpData && lpcbData && *lpcbData < size) {
        *lpcbData = size;
        return ERROR_MORE_DATA;
    }
    if (lpData)
        memcpy(lpData, value, size);
    if (lpcbData)
        *lpcbData = size;
    return ERROR_SUCCESS;
}

int RegCloseKey(unsigned int hKey)
{
    if (hKey < 1 || hKey > MAX_KEYS || !open_keys[hKey - 1])
        return ERROR_INVALID_HANDLE;
    free(open_keys[hKey - 1]);
    open_keys[hKey - 1] = NULL;
    return ERROR_SUCCESS;
}
