/* STAND-IN: the KERNEL32 private-profile (INI file) calls that EditorMain.vb makes
 * (GetPrivateProfileString, WritePrivateProfileString, GetPrivateProfileInt), for Mono on Linux.
 * Mapped from "KERNEL32.DLL" by the <dllmap> in src/App.config and built by the Exec target in
 * src/QuateNex.vbproj (gcc -shared). Behaviour follows the comments at EditorMain.vb: a missing
 * section/key gives the default, a value too long is cut to nSize-1 characters,
 * GetPrivateProfileInt reads the leading digits and gives 0 for a negative value. Section and key
 * names compare without case; '\' in the file name is taken as '/'. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

#define MAXLINES 4096
static char *lines[MAXLINES];
static int nlines;

static void fixpath(const char *in, char *out, size_t n) {
    size_t i;
    for (i = 0; in[i] && i < n - 1; i++) out[i] = in[i] == '\\' ? '/' : in[i];
    out[i] = 0;
}

static char *trim(char *s) {
    char *e;
    while (isspace((unsigned char)*s)) s++;
    e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1])) *--e = 0;
    return s;
}

static void load(const char *file) {
    char path[4096], buf[4096];
    FILE *f;
    nlines = 0;
    fixpath(file, path, sizeof path);
    if (!(f = fopen(path, "r"))) return;
    while (nlines < MAXLINES && fgets(buf, sizeof buf, f)) {
        buf[strcspn(buf, "\r\n")] = 0;
        lines[nlines++] = strdup(buf);
    }
    fclose(f);
}

static void release(void) {
    while (nlines > 0) free(lines[--nlines]);
}

/* line index of "[app]", or -1 */
static int find_section(const char *app) {
    int i;
    for (i = 0; i < nlines; i++) {
        char tmp[4096], *s;
        strcpy(tmp, lines[i]);
        s = trim(tmp);
        if (*s == '[') {
            char *e = strchr(s, ']');
            if (e) { *e = 0; if (!strcasecmp(trim(s + 1), app)) return i; }
        }
    }
    return -1;
}

static int is_section(const char *line) {
    while (isspace((unsigned char)*line)) line++;
    return *line == '[';
}

/* line index of "key=" inside the section starting at sec, or -1; *end gets the section end */
static int find_key(int sec, const char *key, int *end) {
    int i;
    for (i = sec + 1; i < nlines && !is_section(lines[i]); i++) {
        char tmp[4096], *eq;
        strcpy(tmp, lines[i]);
        if ((eq = strchr(tmp, '='))) {
            *eq = 0;
            if (!strcasecmp(trim(tmp), key)) { if (end) *end = i; return i; }
        }
    }
    if (end) *end = i;
    return -1;
}

static int copy_out(const char *v, char *buf, int size) {
    int n = (int)strlen(v);
    if (size <= 0) return 0;
    if (n > size - 1) n = size - 1;
    memcpy(buf, v, n);
    buf[n] = 0;
    return n;
}

/* value of app/key or NULL (points into a static copy) */
static const char *lookup(const char *app, const char *key, const char *file) {
    static char val[4096];
    int sec, k;
    const char *r = NULL;
    load(file);
    if ((sec = find_section(app)) >= 0 && (k = find_key(sec, key, NULL)) >= 0) {
        char tmp[4096];
        strcpy(tmp, strchr(lines[k], '=') + 1);
        strcpy(val, trim(tmp));
        r = val;
    }
    release();
    return r;
}

int GetPrivateProfileString(const char *app, const char *key, const char *def, char *buf, int size, const char *file) {
    const char *v = lookup(app, key, file);
    return copy_out(v ? v : (def ? def : ""), buf, size);
}

int GetPrivateProfileInt(const char *app, const char *key, int def, const char *file) {
    const char *v = lookup(app, key, file);
    long n;
    if (!v) return def;
    n = strtol(v, NULL, 10);
    return n < 0 ? 0 : (int)n;
}

int WritePrivateProfileString(const char *app, const char *key, const char *str, const char *file) {
    char path[4096], entry[8192];
    int sec, k, end, i, from = -1, to = -1;
    FILE *f;
    load(file);
    sec = find_section(app);
    snprintf(entry, sizeof entry, "%s=%s", key, str);
    if (sec < 0) {
        from = to = nlines;
    } else if ((k = find_key(sec, key, &end)) >= 0) {
        from = k; to = k + 1;
    } else {
        while (end > sec + 1 && !*trim(lines[end - 1])) end--;   /* before trailing blanks */
        from = to = end;
    }
    fixpath(file, path, sizeof path);
    if (!(f = fopen(path, "w"))) { release(); return 0; }
    for (i = 0; i <= nlines; i++) {
        if (i == from) {
            if (sec < 0) fprintf(f, "[%s]\n", app);
            fprintf(f, "%s\n", entry);
        }
        if (i == nlines) break;
        if (i >= from && i < to) continue;
        fprintf(f, "%s\n", lines[i]);
    }
    fclose(f);
    release();
    return 1;
}
