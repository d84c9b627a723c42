/*
 * Stand-in for the Windows kernel32 profile (INI file) calls that the program declares
 * (Profile.vb): GetPrivateProfileStringA and WritePrivateProfileStringA. Mono loads
 * "kernel32" as libkernel32.so from the program's folder. Sections and keys match without
 * regard to case, values are trimmed, and a backslash in the file name is a path separator.
 */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

#define MAX_LINES 4096
#define LINE_LEN 1024

static void unix_path(const char *in, char *out, size_t n)
{
    size_t i;
    for (i = 0; in[i] && i + 1 < n; i++)
        out[i] = in[i] == '\\' ? '/' : in[i];
    out[i] = 0;
}

static char *trim(char *s)
{
    char *e;
    while (isspace((unsigned char)*s)) s++;
    e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1])) *--e = 0;
    return s;
}

/* Reads the file into lines[]; returns the count, or -1 when it cannot be opened. */
static int read_lines(const char *file, char lines[][LINE_LEN])
{
    char path[LINE_LEN];
    FILE *f;
    int n = 0;
    unix_path(file, path, sizeof path);
    f = fopen(path, "r");
    if (!f) return -1;
    while (n < MAX_LINES && fgets(lines[n], LINE_LEN, f)) {
        lines[n][strcspn(lines[n], "\r\n")] = 0;
        n++;
    }
    fclose(f);
    return n;
}

/* Section header name of a line, or NULL when the line is no header. */
static char *section_of(const char *line, char *buf)
{
    char *p, *e;
    strcpy(buf, line);
    p = trim(buf);
    if (*p != '[' || !(e = strchr(p, ']'))) return NULL;
    *e = 0;
    return trim(p + 1);
}

/* Index of the key's line within the section, the section's last line in *last, or -1. */
static int find_key(char lines[][LINE_LEN], int n, const char *app, const char *key, int *sect, int *last)
{
    char buf[LINE_LEN], *name, *eq;
    int i, in = 0;
    *sect = -1;
    *last = -1;
    for (i = 0; i < n; i++) {
        if ((name = section_of(lines[i], buf)) != NULL) {
            in = strcasecmp(name, app) == 0;
            if (in && *sect < 0) *sect = i;
            continue;
        }
        if (!in) continue;
        if (*trim(strcpy(buf, lines[i]))) *last = i;
        if ((eq = strchr(buf, '=')) == NULL) continue;
        *eq = 0;
        if (strcasecmp(trim(buf), key) == 0) return i;
    }
    if (*last < 0) *last = *sect;
    return -1;
}

int GetPrivateProfileStringA(const char *app, const char *key, const char *def,
                             char *ret, int size, const char *file)
{
    static char lines[MAX_LINES][LINE_LEN];
    int n, i, sect, last;
    const char *val = def ? def : "";
    char buf[LINE_LEN];
    if (size <= 0) return 0;
    n = read_lines(file, lines);
    if (n >= 0 && app && key && (i = find_key(lines, n, app, key, &sect, &last)) >= 0) {
        strcpy(buf, strchr(lines[i], '=') + 1);
        val = trim(buf);
    }
    strncpy(ret, val, size - 1);
    ret[size - 1] = 0;
    return (int)strlen(ret);
}

int WritePrivateProfileStringA(const char *app, const char *key, const char *str, const char *file)
{
    static char lines[MAX_LINES][LINE_LEN];
    char path[LINE_LEN];
    FILE *f;
    int n, i, sect, last;
    if (!app || !key) return 1;
    n = read_lines(file, lines);
    if (n < 0) n = 0;
    i = find_key(lines, n, app, key, &sect, &last);
    if (i >= 0) {
        if (str) {
            snprintf(lines[i], LINE_LEN, "%s=%s", key, str);
        } else {
            memmove(lines[i], lines[i + 1], (size_t)(n - i - 1) * LINE_LEN);
            n--;
        }
    } else if (str) {
        if (n + 2 > MAX_LINES) return 0;
        if (sect < 0) {
            snprintf(lines[n++], LINE_LEN, "[%s]", app);
            last = n - 1;
        }
        memmove(lines[last + 2], lines[last + 1], (size_t)(n - last - 1) * LINE_LEN);
        snprintf(lines[last + 1], LINE_LEN, "%s=%s", key, str);
        n++;
    }
    unix_path(file, path, sizeof path);
    if (!(f = fopen(path, "w"))) return 0;
    for (i = 0; i < n; i++) fprintf(f, "%s\r\n", lines[i]);
    fclose(f);
    return 1;
}
