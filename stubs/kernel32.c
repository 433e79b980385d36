/* Stand-in for the two kernel32.dll calls that CommonMod declares for SYS.ini (GetEcsSetting and
   WriteEcsSetting): Mono loads this libkernel32.so from the exe's folder. It reads and writes the
   INI file for real: [section] headers and key=value lines, names compared without case. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

static char *trim(char *s)
{
    char *e;
    while (isspace((unsigned char)*s)) s++;
    e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1])) *--e = 0;
    return s;
}

/* The file's lines without their line ends; a missing file has none. */
static int read_lines(const char *file, char ***out)
{
    FILE *f = fopen(file, "r");
    char buf[4096];
    int n = 0, cap = 16;
    char **lines = malloc(cap * sizeof *lines);
    if (f) {
        while (fgets(buf, sizeof buf, f)) {
            buf[strcspn(buf, "\r\n")] = 0;
            if (n == cap) lines = realloc(lines, (cap *= 2) * sizeof *lines);
            lines[n++] = strdup(buf);
        }
        fclose(f);
    }
    *out = lines;
    return n;
}

static void free_lines(char **lines, int n)
{
    while (n > 0) free(lines[--n]);
    free(lines);
}

/* -1: not a section header; 1: the header of section app; 0: another header. */
static int header(const char *line, const char *app)
{
    char buf[4096], *s, *e;
    strncpy(buf, line, sizeof buf - 1);
    buf[sizeof buf - 1] = 0;
    s = trim(buf);
    if (*s != '[' || !(e = strchr(s, ']'))) return -1;
    *e = 0;
    return strcasecmp(trim(s + 1), app) == 0;
}

/* The line's key if it is a key=value line (trimmed, in buf), else NULL; *val gets the value. */
static char *key_of(const char *line, char *buf, size_t size, char **val)
{
    char *eq;
    strncpy(buf, line, size - 1);
    buf[size - 1] = 0;
    if (!(eq = strchr(buf, '='))) return NULL;
    *eq = 0;
    *val = trim(eq + 1);
    return trim(buf);
}

int GetPrivateProfileStringA(const char *app, const char *key, const char *def,
                             char *ret, int size, const char *file)
{
    char **lines, buf[4096], *k, *v;
    int n = read_lines(file, &lines), in = 0, i, h, len = 0;
    const char *val = def ? def : "";
    for (i = 0; i < n; i++) {
        if ((h = header(lines[i], app)) >= 0) { in = h; continue; }
        if (in && (k = key_of(lines[i], buf, sizeof buf, &v)) && strcasecmp(k, key) == 0) { val = v; break; }
    }
    if (size > 0) {
        len = (int)strlen(val);
        if (len > size - 1) len = size - 1;
        memmove(ret, val, len);
        ret[len] = 0;
    }
    free_lines(lines, n);
    return len;
}

/* A NULL value deletes the key, a NULL key the whole section. Returns 0 when the file can't be written. */
int WritePrivateProfileStringA(const char *app, const char *key, const char *val, const char *file)
{
    char **lines, buf[4096], *k, *v;
    int n = read_lines(file, &lines), in = 0, done = 0, i, h;
    FILE *f = fopen(file, "w");
    if (!f) { free_lines(lines, n); return 0; }
    for (i = 0; i < n; i++) {
        if ((h = header(lines[i], app)) >= 0) {
            if (in && key && val && !done) { fprintf(f, "%s=%s\n", key, val); done = 1; }
            in = h;
            if (in && !key) continue;
        } else if (in && !key) {
            continue;
        } else if (in && (k = key_of(lines[i], buf, sizeof buf, &v)) && strcasecmp(k, key) == 0) {
            if (val && !done) fprintf(f, "%s=%s\n", key, val);
            done = 1;
            continue;
        }
        fprintf(f, "%s\n", lines[i]);
    }
    if (key && val && !done) {
        if (!in) fprintf(f, "[%s]\n", app);
        fprintf(f, "%s=%s\n", key, val);
    }
    fclose(f);
    free_lines(lines, n);
    return 1;
}
