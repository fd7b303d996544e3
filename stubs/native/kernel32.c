/* Stand-in for the Windows kernel32.dll entry points that Venus declares: Sleep,
 * GetPrivateProfileStringA and WritePrivateProfileStringA. Built as libkernel32.so beside
 * Venus.exe; Venus.exe.config maps "kernel32" to it with a dllmap (Mono only).
 * INI semantics follow Windows: section and key names match case-insensitively, values are
 * trimmed and lose one pair of enclosing quotes, backslashes in the path are read as slashes. */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <time.h>

void Sleep(unsigned int ms)
{
    struct timespec ts = { ms / 1000, (long)(ms % 1000) * 1000000L };
    while (nanosleep(&ts, &ts) != 0)
        ;
}

static char *unix_path(const char *file)
{
    char *p = strdup(file), *c;
    for (c = p; *c; c++)
        if (*c == '\\')
            *c = '/';
    return p;
}

/* Whole file as a NUL-terminated buffer, or NULL when it cannot be read. */
static char *read_file(const char *path)
{
    FILE *f = fopen(path, "rb");
    long n;
    char *b;
    if (!f)
        return NULL;
    fseek(f, 0, SEEK_END);
    n = ftell(f);
    fseek(f, 0, SEEK_SET);
    b = n >= 0 && n < 0x7fffffff ? malloc(n + 1) : NULL; /* a directory has no such size */
    if (!b) {
        fclose(f);
        return NULL;
    }
    n = (long)fread(b, 1, n, f);
    b[n] = 0;
    if (n >= 3 && (unsigned char)b[0] == 0xEF && (unsigned char)b[1] == 0xBB && (unsigned char)b[2] == 0xBF)
        memmove(b, b + 3, n - 2); /* a UTF-8 mark, as Mono's Encoding.Default writes one */
    fclose(f);
    return b;
}

/* Trims [*s, *e) of blanks and CR. */
static void trim(const char **s, const char **e)
{
    while (*s < *e && isspace((unsigned char)**s))
        (*s)++;
    while (*e > *s && isspace((unsigned char)(*e)[-1]))
        (*e)--;
}

static int same(const char *s, const char *e, const char *name)
{
    size_t n = strlen(name);
    return (size_t)(e - s) == n && strncasecmp(s, name, n) == 0;
}

/* One parsed line: kind 0 other, 1 section header, 2 key=value; name and value as [s, e). */
typedef struct {
    int kind;
    const char *ns, *ne, *vs, *ve;
} line_t;

static void parse(const char *s, const char *e, line_t *l)
{
    const char *q;
    trim(&s, &e);
    l->kind = 0;
    if (s < e && *s == '[') {
        for (q = s + 1; q < e && *q != ']'; q++)
            ;
        l->ns = s + 1;
        l->ne = q;
        trim(&l->ns, &l->ne);
        l->kind = 1;
    } else if (s < e && *s != ';' && (q = memchr(s, '=', e - s)) != NULL) {
        l->ns = s;
        l->ne = q;
        l->vs = q + 1;
        l->ve = e;
        trim(&l->ns, &l->ne);
        trim(&l->vs, &l->ve);
        if (l->ve - l->vs >= 2 && (*l->vs == '"' || *l->vs == '\'') && l->ve[-1] == *l->vs) {
            l->vs++;
            l->ve--;
        }
        l->kind = 2;
    }
}

static int copy_out(const char *s, size_t n, char *buf, unsigned int size)
{
    if (n >= size)
        n = size - 1;
    memcpy(buf, s, n);
    buf[n] = 0;
    return (int)n;
}

/* Appends a name to a double-NUL list; returns nonzero once the buffer is full. */
static int list_add(const char *s, const char *e, char *buf, unsigned int size, unsigned int *pos)
{
    while (s < e && *pos < size - 2)
        buf[(*pos)++] = *s++;
    if (s < e) {
        buf[size - 2] = buf[size - 1] = 0;
        *pos = size - 2;
        return 1;
    }
    buf[(*pos)++] = 0;
    buf[*pos] = 0;
    return 0;
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *def,
                             char *buf, unsigned int size, const char *file)
{
    char *path, *text;
    const char *p, *e, *ds, *de;
    int in = 0, full = 0, r;
    unsigned int pos = 0;
    line_t l;

    if (!buf || size == 0)
        return 0;
    if (!def)
        def = "";
    path = unix_path(file ? file : "");
    text = read_file(path);
    free(path);
    if (!section || !key) {
        buf[0] = 0;
        if (size < 2)
            return 0;
        buf[1] = 0;
    }
    for (p = text; p && *p && !full; p = *e ? e + 1 : e) {
        e = strchr(p, '\n');
        if (!e)
            e = p + strlen(p);
        parse(p, e, &l);
        if (l.kind == 1) {
            in = section && same(l.ns, l.ne, section);
            if (!section)
                full = list_add(l.ns, l.ne, buf, size, &pos);
        } else if (l.kind == 2 && in) {
            if (!key)
                full = list_add(l.ns, l.ne, buf, size, &pos);
            else if (same(l.ns, l.ne, key)) {
                r = copy_out(l.vs, l.ve - l.vs, buf, size);
                free(text);
                return r;
            }
        }
    }
    free(text);
    if (!section || !key)
        return (int)pos;
    ds = def;
    de = def + strlen(def);
    while (de > ds && de[-1] == ' ')
        de--;
    return copy_out(ds, de - ds, buf, size);
}

static void put(char **o, size_t *n, size_t *cap, const char *s, size_t len)
{
    if (*n + len + 1 > *cap) {
        *cap = (*n + len + 1) * 2;
        *o = realloc(*o, *cap);
    }
    memcpy(*o + *n, s, len);
    *n += len;
    (*o)[*n] = 0;
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value,
                               const char *file)
{
    char *path, *text, *o = NULL, *tail;
    const char *p, *e, *nl;
    size_t n = 0, cap = 0, ins = 0;
    int in = 0, found = 0, done = 0;
    FILE *f;
    line_t l;

    if (!section || !file)
        return 0;
    path = unix_path(file);
    text = read_file(path);
    if (!text)
        text = calloc(1, 1);
    nl = strstr(text, "\r\n") ? "\r\n" : "\n";
    put(&o, &n, &cap, "", 0);
    for (p = text; *p; p = *e ? e + 1 : e) {
        e = strchr(p, '\n');
        if (!e)
            e = p + strlen(p);
        parse(p, e, &l);
        if (l.kind == 1) {
            in = same(l.ns, l.ne, section);
            found |= in;
        }
        if (in && !key)
            continue;                                  /* deleting the whole section */
        if (in && l.kind == 2 && key && same(l.ns, l.ne, key)) {
            done = 1;
            if (!value)
                continue;                              /* deleting the key */
            put(&o, &n, &cap, l.ns, l.ne - l.ns);
            put(&o, &n, &cap, "=", 1);
            put(&o, &n, &cap, value, strlen(value));
            put(&o, &n, &cap, nl, strlen(nl));
            ins = n;
            continue;
        }
        put(&o, &n, &cap, p, (*e ? e + 1 : e) - p);
        if (!*e && e > p)
            put(&o, &n, &cap, nl, strlen(nl));
        if (in && l.kind != 0)
            ins = n;                                   /* after the section's last entry */
    }
    if (key && value && !done) {
        tail = strdup(o + (found ? ins : n));
        n = found ? ins : n;
        if (!found) {
            put(&o, &n, &cap, "[", 1);
            put(&o, &n, &cap, section, strlen(section));
            put(&o, &n, &cap, "]", 1);
            put(&o, &n, &cap, nl, strlen(nl));
        }
        put(&o, &n, &cap, key, strlen(key));
        put(&o, &n, &cap, "=", 1);
        put(&o, &n, &cap, value, strlen(value));
        put(&o, &n, &cap, nl, strlen(nl));
        put(&o, &n, &cap, tail, strlen(tail));
        free(tail);
    }
    free(text);
    f = fopen(path, "wb");
    free(path);
    if (!f) {
        free(o);
        return 0;
    }
    done = fwrite(o, 1, n, f) == n;
    done &= fclose(f) == 0;
    free(o);
    return done;
}
