/* Stand-in for kernel32's GetProfileStringA: reads "[section] key=value" from the INI file
 * that the environment variable WIN_INI names (Windows' win.ini). Sections and keys match
 * without regard to case; the default is returned where either is missing. And for its
 * CloseHandle, which releases the sign-in stand-in's tokens (they hold nothing). */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

static char *trim(char *s)
{
    char *end;
    while (isspace((unsigned char)*s)) s++;
    end = s + strlen(s);
    while (end > s && isspace((unsigned char)end[-1])) *--end = '\0';
    return s;
}

int GetProfileStringA(const char *app, const char *key, const char *def, char *ret, int size)
{
    const char *path = getenv("WIN_INI");
    const char *value = def ? def : "";
    char line[2048], found[2048];
    int in_section = 0, n;
    FILE *f = path ? fopen(path, "r") : NULL;

    if (f) {
        while (fgets(line, sizeof line, f)) {
            char *s = trim(line), *eq;
            if (*s == '[') {
                char *close = strchr(s, ']');
                if (close) *close = '\0';
                in_section = strcasecmp(trim(s + 1), app) == 0;
            } else if (in_section && (eq = strchr(s, '=')) != NULL) {
                *eq = '\0';
                if (strcasecmp(trim(s), key) == 0) {
                    strncpy(found, trim(eq + 1), sizeof found - 1);
                    found[sizeof found - 1] = '\0';
                    value = found;
                    break;
                }
            }
        }
        fclose(f);
    }
    if (size <= 0) return 0;
    n = (int)strlen(value);
    if (n > size - 1) n = size - 1;
    memcpy(ret, value, n);
    ret[n] = '\0';
    return n;
}

int CloseHandle(void *handle)
{
    return handle != NULL;
}
