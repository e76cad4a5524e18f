/*
 * Stand-in for the Windows private-profile (INI) calls that 004_ObbeVo declares from
 * kernel32.dll: GetPrivateProfileString and WritePrivateProfileString (Ansi). Built as
 * libkernel32profile.so (kernel32.targets) and mapped for ObbeVo by a dllmap in its
 * app.config. Sections and keys match case-insensitively; backslashes in the file name
 * become slashes. Only the calls the program makes: no NULL-key or NULL-value features.
 */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

struct found {
    long val, val_len;   /* value of the key (trimmed), val < 0 when the key is missing */
    long line, line_end; /* the key's line, without its line break */
    long insert;         /* where a new key goes: after the section's last non-blank line */
    int insert_eol;      /* that line has a line break */
    int section;         /* the section exists */
};

static char *unix_path(const char *file)
{
    char *p = strdup(file), *c;
    for (c = p; *c; c++)
        if (*c == '\\') *c = '/';
    return p;
}

static char *read_file(const char *file, long *len)
{
    char *path = unix_path(file), *buf = NULL;
    FILE *f = fopen(path, "rb");
    free(path);
    *len = 0;
    if (!f) return NULL;
    fseek(f, 0, SEEK_END);
    *len = ftell(f);
    fseek(f, 0, SEEK_SET);
    buf = malloc(*len + 1);
    if (fread(buf, 1, *len, f) != (size_t)*len) *len = 0;
    buf[*len] = 0;
    fclose(f);
    return buf;
}

static void trim(const char *buf, long *s, long *e)
{
    while (*s < *e && isspace((unsigned char)buf[*s])) (*s)++;
    while (*e > *s && isspace((unsigned char)buf[*e - 1])) (*e)--;
}

static int same(const char *buf, long s, long e, const char *name)
{
    return (long)strlen(name) == e - s && strncasecmp(buf + s, name, e - s) == 0;
}

static void scan(const char *buf, long len, const char *app, const char *key, struct found *r)
{
    long ls = 0, le, s, e, eq;
    int in_section = 0;
    memset(r, 0, sizeof *r);
    r->val = -1;
    while (ls < len) {
        for (le = ls; le < len && buf[le] != '\n'; le++) ;
        s = ls; e = le;
        trim(buf, &s, &e);
        if (s < e && buf[s] == '[') {
            long ns = s + 1, ne = ns;
            while (ne < e && buf[ne] != ']') ne++;
            trim(buf, &ns, &ne);
            if (in_section) break;
            in_section = same(buf, ns, ne, app);
        } else if (in_section && s < e) {
            for (eq = s; eq < e && buf[eq] != '='; eq++) ;
            long ks = s, ke = eq;
            trim(buf, &ks, &ke);
            if (eq < e && same(buf, ks, ke, key)) {
                r->val = eq + 1; r->val_len = e;
                trim(buf, &r->val, &r->val_len);
                r->val_len -= r->val;
                r->line = ls; r->line_end = le > ls && buf[le - 1] == '\r' ? le - 1 : le;
                return;
            }
        }
        if (in_section && s < e) {
            r->section = 1;
            r->insert = le < len ? le + 1 : le;
            r->insert_eol = le < len;
        }
        ls = le + 1;
    }
}

int GetPrivateProfileString(const char *app, const char *key, const char *def,
                            char *buffer, int size, const char *file)
{
    long len, n;
    struct found r;
    const char *src = def ? def : "";
    char *buf;
    if (size <= 0) return 0;
    buf = read_file(file, &len);
    n = strlen(src);
    if (buf && app && key) {
        scan(buf, len, app, key, &r);
        if (r.val >= 0) { src = buf + r.val; n = r.val_len; }
    }
    if (n > size - 1) n = size - 1;
    memcpy(buffer, src, n);
    buffer[n] = 0;
    free(buf);
    return (int)n;
}

int WritePrivateProfileString(const char *app, const char *key, const char *value, const char *file)
{
    long len, at, skip;
    struct found r;
    char *buf, *path;
    const char *eol;
    FILE *f;
    if (!app || !key || !value || !file) return 0;
    buf = read_file(file, &len);
    if (!buf) buf = calloc(1, 1);
    eol = strstr(buf, "\r\n") ? "\r\n" : "\n";
    scan(buf, len, app, key, &r);
    path = unix_path(file);
    f = fopen(path, "wb");
    free(path);
    if (!f) { free(buf); return 0; }
    if (r.val >= 0) {           /* replace the key's line in place */
        at = r.line; skip = r.line_end - r.line;
        fwrite(buf, 1, at, f);
        fprintf(f, "%s=%s", key, value);
    } else if (r.section) {     /* add the key at the end of its section */
        at = r.insert; skip = 0;
        fwrite(buf, 1, at, f);
        fprintf(f, "%s%s=%s%s", r.insert_eol ? "" : eol, key, value, eol);
    } else {                    /* add the section at the end of the file */
        at = len; skip = 0;
        fwrite(buf, 1, at, f);
        fprintf(f, "%s[%s]%s%s=%s%s", len > 0 && buf[len - 1] != '\n' ? eol : "", app, eol, key, value, eol);
    }
    fwrite(buf + at + skip, 1, len - at - skip, f);
    free(buf);
    return fclose(f) == 0;
}
