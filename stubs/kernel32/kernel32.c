/* Stand-in for the Windows kernel32 INI-file functions GetPrivateProfileString and
 * WritePrivateProfileStringA, which modINIFile calls and Mono lacks. Reads and writes a real INI
 * file: [section] lines and key=value lines, names matched without regard to case. */
#include <ctype.h>
#include <stdio.h>
#include <string.h>
#include <strings.h>

#define LINE 32768

static char *trim(char *s)
{
    char *e;
    while (isspace((unsigned char)*s))
        s++;
    e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1]))
        *--e = 0;
    return s;
}

/* s is a trimmed "[name]" line. */
static int is_section(char *s, const char *app)
{
    char *e = strchr(s, ']');
    if (e)
        *e = 0;
    return strcasecmp(trim(s + 1), app) == 0;
}

/* Copies the key's value, or lpDefault when the file, section or key is missing, into
 * lpReturnedString (cut to nSize - 1 chars) and returns the number of chars copied. */
int GetPrivateProfileString(const char *lpAppName, const char *lpKeyName, const char *lpDefault,
                            char *lpReturnedString, int nSize, const char *lpFileName)
{
    static char line[LINE];
    const char *value = NULL;
    int here = 0;
    FILE *f = fopen(lpFileName, "r");

    while (f && !value && fgets(line, sizeof line, f)) {
        char *s = trim(line), *eq = strchr(s, '=');
        if (*s == '[') {
            here = is_section(s, lpAppName);
        } else if (here && eq) {
            *eq = 0;
            if (strcasecmp(trim(s), lpKeyName) == 0)
                value = trim(eq + 1);
        }
    }
    if (f)
        fclose(f);
    if (nSize <= 0)
        return 0;
    snprintf(lpReturnedString, nSize, "%s", value ? value : lpDefault ? lpDefault : "");
    return (int)strlen(lpReturnedString);
}

/* Sets key=value in the section, replacing the key's line, adding the key at the end of its
 * section, or the section at the end of the file; creates the file. Returns 0 on failure. */
int WritePrivateProfileStringA(const char *lpAppName, const char *lpKeyName, const char *lpString,
                               const char *lpFileName)
{
    static char line[LINE], name[LINE], temp[4096];
    int here = 0, done = 0;
    FILE *in = fopen(lpFileName, "r"), *out;

    snprintf(temp, sizeof temp, "%s.new", lpFileName);
    out = fopen(temp, "w");
    while (out && in && fgets(line, sizeof line, in)) {
        char *s, *eq;
        strcpy(name, line);
        s = trim(name);
        eq = strchr(s, '=');
        if (*s == '[') {
            if (here && !done)
                done = fprintf(out, "%s=%s\n", lpKeyName, lpString) > 0;
            here = is_section(s, lpAppName);
        } else if (here && eq) {
            *eq = 0;
            if (strcasecmp(trim(s), lpKeyName) == 0) {
                if (!done)
                    done = fprintf(out, "%s=%s\n", lpKeyName, lpString) > 0;
                continue;
            }
        }
        fputs(line, out);
    }
    if (in)
        fclose(in);
    if (!out)
        return 0;
    if (!done && !here)
        fprintf(out, "[%s]\n", lpAppName);
    if (!done)
        fprintf(out, "%s=%s\n", lpKeyName, lpString);
    return fclose(out) == 0 && rename(temp, lpFileName) == 0;
}
