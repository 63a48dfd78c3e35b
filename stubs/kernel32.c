/* Stand-in for the two profile-string calls of Windows' kernel32 that INIint (src/Definitionen_INI.vb)
 * declares, built as libkernel32.so by stubs/build.sh. It reads and writes INI files for real:
 * "[section]" lines, "key=value" lines, names compared without regard to case. A "\" in a path is read
 * as "/", and a bare name is taken relative to the current folder. */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

#define MAXLINES 4096
#define MAXLINE 4352

static char lines[MAXLINES][MAXLINE];
static int nlines;

static void unix_path(const char *in, char *out, size_t size)
{
    snprintf(out, size, "%s", in);
    for (char *p = out; *p; p++)
        if (*p == '\\') *p = '/';
}

static char *trim(char *s)
{
    char *end;
    while (isspace((unsigned char)*s)) s++;
    end = s + strlen(s);
    while (end > s && isspace((unsigned char)end[-1])) *--end = 0;
    return s;
}

static void load(const char *file)
{
    char path[4096];
    FILE *f;
    nlines = 0;
    unix_path(file, path, sizeof path);
    if (!(f = fopen(path, "r"))) return;
    while (nlines < MAXLINES && fgets(lines[nlines], MAXLINE, f)) {
        lines[nlines][strcspn(lines[nlines], "\r\n")] = 0;
        nlines++;
    }
    fclose(f);
}

/* 1 when line i is the header of the named section. */
static int is_section(int i, const char *section)
{
    char buf[MAXLINE], *s = trim(strcpy(buf, lines[i]));
    size_t n = strlen(s);
    if (n < 2 || s[0] != '[' || s[n - 1] != ']') return 0;
    s[n - 1] = 0;
    return strcasecmp(trim(s + 1), section) == 0;
}

/* The value of key in the section that starts after line start, or NULL; *at gets the key's line. */
static char *find_key(int start, const char *key, int *at)
{
    static char buf[MAXLINE];
    for (int i = start; i < nlines; i++) {
        char *s = trim(strcpy(buf, lines[i])), *eq;
        if (s[0] == '[') break;
        if (s[0] == ';' || !(eq = strchr(s, '='))) continue;
        *eq = 0;
        if (strcasecmp(trim(s), key) == 0) {
            *at = i;
            return trim(eq + 1);
        }
    }
    return NULL;
}

static int find_section(const char *section)
{
    for (int i = 0; i < nlines; i++)
        if (is_section(i, section)) return i;
    return -1;
}

int GetPrivateProfileString(const char *section, const char *key, const char *def, char *result, int size,
                            const char *file)
{
    const char *value = def ? def : "";
    int sec, at, n;
    char *found;
    if (size <= 0) return 0;
    load(file);
    if (section && key && (sec = find_section(section)) >= 0 && (found = find_key(sec + 1, key, &at)))
        value = found;
    n = (int)strlen(value);
    if (n > size - 1) n = size - 1;
    memcpy(result, value, n);
    result[n] = 0;
    return n;
}

int WritePrivateProfileString(const char *section, const char *key, const char *value, const char *file)
{
    char path[4096];
    int sec, at = -1, insert;
    FILE *f;
    if (!section || !key || !value) return 0;
    load(file);
    if ((sec = find_section(section)) < 0) {
        if (nlines + 2 > MAXLINES) return 0;
        if (nlines > 0 && lines[nlines - 1][0]) lines[nlines++][0] = 0;
        snprintf(lines[nlines++], MAXLINE, "[%s]", section);
        insert = nlines;
    } else if (find_key(sec + 1, key, &at)) {
        insert = at;
    } else {
        /* after the section's last non-blank line */
        insert = sec + 1;
        char buf[MAXLINE];
        for (int i = sec + 1; i < nlines && lines[i][0] != '['; i++)
            if (*trim(strcpy(buf, lines[i]))) insert = i + 1;
    }
    if (at < 0) {
        if (nlines >= MAXLINES) return 0;
        memmove(lines[insert + 1], lines[insert], (size_t)(nlines - insert) * MAXLINE);
        nlines++;
    }
    snprintf(lines[insert], MAXLINE, "%s=%s", key, value);
    unix_path(file, path, sizeof path);
    if (!(f = fopen(path, "w"))) return 0;
    for (int i = 0; i < nlines; i++) fprintf(f, "%s\n", lines[i]);
    fclose(f);
    return 1;
}
