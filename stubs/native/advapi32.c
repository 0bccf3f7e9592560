/* Stand-in for advapi32's LogonUserA, the Windows sign-in: accepts only an account listed in
 * the file that LOGON_USERS names, one "user<TAB>domain<TAB>password" a line; otherwise it
 * returns 0 with last error 1326 (wrong user name or password). */
#include <errno.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

int LogonUserA(const char *user, const char *domain, const char *password, int type, int provider, void **token)
{
    const char *path = getenv("LOGON_USERS");
    char line[1024];
    FILE *f = path ? fopen(path, "r") : NULL;

    (void)type; (void)provider;
    if (f) {
        while (fgets(line, sizeof line, f)) {
            char *u = strtok(line, "\t\r\n"), *d = strtok(NULL, "\t\r\n"), *p = strtok(NULL, "\r\n");
            if (u && d && p && strcmp(u, user) == 0 && strcmp(d, domain) == 0 && strcmp(p, password) == 0) {
                fclose(f);
                *token = (void *)1;
                return 1;
            }
        }
        fclose(f);
    }
    *token = NULL;
    errno = 1326;
    return 0;
}
