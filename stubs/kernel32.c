/* Stand-in for the private-profile (INI) calls of Windows kernel32.dll that src/clsINI.vb declares:
   GetPrivateProfileStringA, GetPrivateProfileIntA and WritePrivateProfileStringA. Mono reaches it
   through <dllmap dll="kernel32.dll" target="libkernel32.so"/>.
   Build: gcc -shared -fPIC -O2 -o libkernel32.so stubs/kernel32.c */
#include <ctype.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

/* Reads the file named Windows-style (every backslash becomes '/'); a missing file reads as empty. */
static char *read_file(const char *file, char **path, long *len) {
    char *buf, *c;
    FILE *fp;
    *path = strdup(file);
    for (c = *path; *c; c++)
        if (*c == '\\') *c = '/';
    *len = 0;
    if (!(fp = fopen(*path, "rb"))) return calloc(1, 1);
    fseek(fp, 0, SEEK_END);
    *len = ftell(fp);
    rewind(fp);
    buf = malloc(*len + 1);
    *len = (long)fread(buf, 1, *len, fp);
    buf[*len] = 0;
    fclose(fp);
    return buf;
}

static void trim(const char **s, const char **e) {
    while (*s < *e && isspace((unsigned char)**s)) (*s)++;
    while (*e > *s && isspace((unsigned char)(*e)[-1])) (*e)--;
}

static int same(const char *s, const char *e, const char *name) {
    size_t n = strlen(name);
    return (size_t)(e - s) == n && strncasecmp(s, name, n) == 0;
}

/* Where key sits in section: line/next are the offsets of its line and of the line after it,
   val..vend its trimmed value; ins is where a new key of the section goes (-1: no such section). */
typedef struct { long line, next, ins; const char *val, *vend; } hit;

static int find(const char *buf, long len, const char *sec, const char *key, hit *h) {
    const char *p = buf, *end = buf + len;
    int in = 0;
    h->ins = -1;
    while (p < end) {
        const char *nl = memchr(p, '\n', end - p), *next = nl ? nl + 1 : end;
        const char *s = p, *e = nl ? nl : end;
        trim(&s, &e);
        if (s < e && *s == '[') {
            const char *ns = s + 1, *ce = memchr(s, ']', e - s);
            if (in) return 0;
            if (ce) { trim(&ns, &ce); in = same(ns, ce, sec); }
            if (in) h->ins = next - buf;
        } else if (in && s < e && *s != ';') {
            const char *ks = s, *ke = memchr(s, '=', e - s);
            if (ke) {
                h->val = ke + 1;
                h->vend = e;
                trim(&ks, &ke);
                trim(&h->val, &h->vend);
                if (same(ks, ke, key)) { h->line = p - buf; h->next = next - buf; return 1; }
            }
            h->ins = next - buf;
        }
        p = next;
    }
    return 0;
}

int GetPrivateProfileStringA(const char *sec, const char *key, const char *def, char *out, int size,
                             const char *file) {
    char *path;
    long len;
    char *buf = read_file(file, &path, &len);
    const char *s = def ? def : "", *e = s + strlen(s);
    int n = 0;
    hit h;
    if (sec && key && find(buf, len, sec, key, &h)) { s = h.val; e = h.vend; }
    if (size > 0) {
        n = (int)(e - s) > size - 1 ? size - 1 : (int)(e - s);
        memcpy(out, s, n);
        out[n] = 0;
    }
    free(buf);
    free(path);
    return n;
}

int GetPrivateProfileIntA(const char *sec, const char *key, int def, const char *file) {
    char v[256];
    if (GetPrivateProfileStringA(sec, key, "", v, sizeof v, file) == 0) return def;
    return (int)strtol(v, NULL, 10);
}

/* clsINI's flush passes its null pointers as 32-bit Integers, so only their low halves are known. */
#define NUL32(p) ((uint32_t)(uintptr_t)(p) == 0)

int WritePrivateProfileStringA(const char *sec, const char *key, const char *val, const char *file) {
    char *path, *buf;
    const char *pre = "";
    long len, cut, skip;
    int newsec = 0, ok;
    FILE *fp;
    hit h;
    if (NUL32(sec) && NUL32(key) && NUL32(val)) return 1; /* flush: nothing is cached */
    if (!sec || !key) return 0;
    buf = read_file(file, &path, &len);
    if (find(buf, len, sec, key, &h)) { cut = h.line; skip = h.next; }
    else if (!val) { free(buf); free(path); return 1; }
    else if (h.ins >= 0) cut = skip = h.ins;
    else { cut = skip = len; newsec = 1; }
    if (cut > 0 && buf[cut - 1] != '\n') pre = "\n";
    ok = (fp = fopen(path, "wb")) != NULL;
    if (ok) {
        fwrite(buf, 1, cut, fp);
        fputs(pre, fp);
        if (newsec) fprintf(fp, "[%s]\n", sec);
        if (val) fprintf(fp, "%s=%s\n", key, val);
        fwrite(buf + skip, 1, len - skip, fp);
        ok = fclose(fp) == 0;
    }
    free(buf);
    free(path);
    return ok;
}
