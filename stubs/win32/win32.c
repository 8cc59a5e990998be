/* Stand-in for the kernel32 and OleAut32 functions the programs call (INI files, string and memory helpers, BSTRs laid out as Mono's). */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <stdint.h>

typedef char *BSTR;

/* A path as the programs write it: backslashes are folders. */
static char *unix_path(const char *path)
{
    char *p = strdup(path), *c;
    for (c = p; *c; c++) if (*c == '\\') *c = '/';
    return p;
}

static char *read_file(const char *path)
{
    char *name = unix_path(path), *text;
    FILE *f = fopen(name, "rb");
    long n = 0;
    free(name);
    if (f) { fseek(f, 0, SEEK_END); n = ftell(f); fseek(f, 0, SEEK_SET); }
    text = calloc(1, n + 1);
    if (f) { n = (long)fread(text, 1, n, f); fclose(f); }
    text[n] = 0;
    return text;
}

static void trim(char **s, char **e)
{
    while (*s < *e && (**s == ' ' || **s == '\t')) (*s)++;
    while (*e > *s && ((*e)[-1] == ' ' || (*e)[-1] == '\t' || (*e)[-1] == '\r')) (*e)--;
}

static int same(const char *s, const char *e, const char *name)
{
    return (size_t)(e - s) == strlen(name) && strncasecmp(s, name, e - s) == 0;
}

/* Finds the value of key in section; returns 1 and the value's bounds when present. */
static int find_value(const char *text, const char *section, const char *key, const char **vs, const char **ve)
{
    const char *line = text;
    int in = 0;
    while (*line) {
        const char *end = strchr(line, '\n');
        char *s = (char *)line, *e = (char *)(end ? end : line + strlen(line));
        trim(&s, &e);
        if (s < e && *s == '[') {
            char *c = memchr(s, ']', e - s);
            char *ns = s + 1, *ne = c ? c : e;
            trim(&ns, &ne);
            in = same(ns, ne, section);
        } else if (in && s < e) {
            char *eq = memchr(s, '=', e - s);
            if (eq) {
                char *ks = s, *ke = eq, *v = eq + 1;
                trim(&ks, &ke);
                if (same(ks, ke, key)) { trim(&v, &e); *vs = v; *ve = e; return 1; }
            }
        }
        if (!end) break;
        line = end + 1;
    }
    return 0;
}

int GetPrivateProfileString(const char *app, const char *key, const char *def, char *buf, int size, const char *file)
{
    char *text = read_file(file);
    const char *vs = def ? def : "", *ve = vs + strlen(vs);
    int n;
    if (size <= 0) { free(text); return 0; }
    if (app && key) find_value(text, app, key, &vs, &ve);
    n = (int)(ve - vs);
    if (n > size - 1) n = size - 1;
    memcpy(buf, vs, n);
    buf[n] = 0;
    free(text);
    return n;
}

int WritePrivateProfileString(const char *app, const char *key, const char *value, const char *file)
{
    char *text = read_file(file), *name = unix_path(file);
    const char *line = text;
    int in = 0, done = 0;
    FILE *f = fopen(name, "wb");
    free(name);
    if (!f) { free(text); return 0; }
    while (*line) {
        const char *end = strchr(line, '\n'), *next = end ? end + 1 : line + strlen(line);
        char *s = (char *)line, *e = (char *)(end ? end : next);
        int keep = 1;
        trim(&s, &e);
        if (s < e && *s == '[') {
            char *c = memchr(s, ']', e - s), *ns = s + 1, *ne = c ? c : e;
            if (in && !done && key && value) { fprintf(f, "%s=%s\r\n", key, value); done = 1; }
            trim(&ns, &ne);
            in = same(ns, ne, app);
            if (in && !key) keep = 0;
        } else if (in) {
            char *eq = memchr(s, '=', e - s);
            if (!key) keep = 0;
            else if (eq) {
                char *ks = s, *ke = eq;
                trim(&ks, &ke);
                if (same(ks, ke, key)) {
                    keep = 0;
                    if (value && !done) { fprintf(f, "%s=%s\r\n", key, value); done = 1; }
                }
            }
        }
        if (keep) fwrite(line, 1, next - line, f);
        line = next;
    }
    if (in && !done && key && value) { fprintf(f, "%s=%s\r\n", key, value); done = 1; }
    if (!done && key && value) fprintf(f, "[%s]\r\n%s=%s\r\n", app, key, value);
    fclose(f);
    free(text);
    return 1;
}

int lstrlenA(const char *s)
{
    return s ? (int)strlen(s) : 0;
}

void RtlMoveMemory(void *dst, const void *src, unsigned int len)
{
    memmove(dst, src, len);
}

BSTR SysAllocStringByteLen(const char *sz, unsigned int len)
{
    char *p = malloc(4 + len + 2);
    if (!p) return NULL;
    *(uint32_t *)p = len;
    if (sz) memcpy(p + 4, sz, len); else memset(p + 4, 0, len);
    p[4 + len] = p[5 + len] = 0;
    return p + 4;
}

unsigned int SysStringByteLen(BSTR b)
{
    return b ? *(uint32_t *)(b - 4) : 0;
}

int SysFreeString(BSTR b)
{
    if (b) free(b - 4);
    return 0;
}
