/* Stand-in for the two profile-string calls of Windows' kernel32 that src/modCommon.vb declares
 * (GetPrivateProfileStringA, WritePrivateProfileStringA). Built as libkernel32.so beside
 * LanneRa.exe, where Mono looks for "kernel32". It reads and writes the INI file for real:
 * section and key names compare without case, a backslash in the file name separates folders. */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/stat.h>

typedef struct { char *text; size_t len; } Buffer;

static char *unix_path(const char *file)
{
    char *path = strdup(file);
    for (char *p = path; *p; p++)
        if (*p == '\\') *p = '/';
    return path;
}

static Buffer load(const char *path)
{
    Buffer b = { NULL, 0 };
    struct stat st;
    /* Only a plain file holds settings: a folder (or nothing) reads as an empty file. */
    if (stat(path, &st) != 0 || !S_ISREG(st.st_mode)) return b;
    FILE *f = fopen(path, "rb");
    if (!f) return b;
    fseek(f, 0, SEEK_END);
    long n = ftell(f);
    fseek(f, 0, SEEK_SET);
    b.text = malloc(n + 1);
    b.len = fread(b.text, 1, n, f);
    b.text[b.len] = '\0';
    fclose(f);
    return b;
}

/* Trims [*s, *e) of blanks. */
static void trim(const char **s, const char **e)
{
    while (*s < *e && isspace((unsigned char)**s)) (*s)++;
    while (*e > *s && isspace((unsigned char)(*e)[-1])) (*e)--;
}

static int same(const char *s, const char *e, const char *name)
{
    size_t n = strlen(name);
    return (size_t)(e - s) == n && strncasecmp(s, name, n) == 0;
}

/* Finds the key in the section. On return *line_end is where a new key of the section goes
 * (the end of its last line, or of the file when the section is missing); the result is the
 * start of the key's line, or NULL. *sect_found tells whether the section exists. */
static const char *find(const char *text, const char *section, const char *key,
                        const char **value, const char **value_end,
                        const char **line_end, int *sect_found)
{
    const char *p = text, *in_end = NULL;
    int inside = 0;
    *sect_found = 0;
    while (*p) {
        const char *eol = p + strcspn(p, "\n"), *s = p, *e = eol;
        trim(&s, &e);
        if (s < e && *s == '[') {
            const char *c = memchr(s, ']', e - s);
            const char *ns = s + 1, *ne = c ? c : e;
            trim(&ns, &ne);
            inside = same(ns, ne, section);
            if (inside) { *sect_found = 1; in_end = eol; }
        } else if (inside) {
            const char *eq = s;
            while (eq < e && *eq != '=') eq++;
            if (s < e && *s != ';') in_end = eol;
            if (eq < e) {
                const char *ke = eq;
                trim(&s, &ke);
                if (same(s, ke, key)) {
                    *value = eq + 1; *value_end = e;
                    trim(value, value_end);
                    *line_end = eol;
                    return p;
                }
            }
        }
        p = *eol ? eol + 1 : eol;
    }
    *line_end = in_end ? in_end : p;
    return NULL;
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *def,
                             char *ret, int size, const char *file)
{
    const char *v = def ? def : "", *ve = v + strlen(v), *line_end;
    Buffer b = { NULL, 0 };
    int found;
    if (size <= 0) return 0;
    if (file && *file && section && key) {
        char *path = unix_path(file);
        b = load(path);
        free(path);
        /* find sets the value only when it finds the key; else the default stays. */
        if (b.text) find(b.text, section, key, &v, &ve, &line_end, &found);
    }
    /* Copies whole UTF-8 characters, at most size - 1 bytes, and counts the characters. */
    int n = 0, chars = 0;
    while (v + n < ve && n < size - 1) {
        int len = 1;
        while (v + n + len < ve && ((unsigned char)v[n + len] & 0xC0) == 0x80) len++;
        if (n + len > size - 1) break;
        memcpy(ret + n, v + n, len);
        n += len;
        chars++;
    }
    ret[n] = '\0';
    free(b.text);
    return chars;
}

static int write_value(const char *section, const char *key, const char *value, const char *file)
{
    if (!file || !*file || !section || !key) return 0;
    char *path = unix_path(file);
    Buffer b = load(path);
    const char *text = b.text ? b.text : "", *v, *ve, *line_end;
    int found;
    const char *line = find(text, section, key, &v, &ve, &line_end, &found);
    FILE *f = fopen(path, "wb");
    free(path);
    if (!f) { free(b.text); return 0; }
    if (line) {
        /* Replaces the key's line, keeping its line ending. */
        fwrite(text, 1, line - text, f);
        fprintf(f, "%s=%s", key, value ? value : "");
        if (line_end > line && line_end[-1] == '\r') fputc('\r', f);
        fputs(line_end, f);
    } else {
        /* Adds the key after the section's last line, or the section at the end. */
        size_t at = line_end - text;
        if (found && text[at] == '\n') at++;
        fwrite(text, 1, at, f);
        if (at > 0 && text[at - 1] != '\n') fputs("\r\n", f);
        if (!found) fprintf(f, "[%s]\r\n", section);
        fprintf(f, "%s=%s\r\n", key, value ? value : "");
        fputs(text + at, f);
    }
    fclose(f);
    free(b.text);
    return 1;
}

/* Mono copies each VB string argument back after the call, decoding as many bytes as the string
 * has characters: a value with Cyrillic letters ("Л") would be cut mid-character and throw. The
 * value is not read again by the program, so its buffer is cleared once it has been written. */
int WritePrivateProfileStringA(const char *section, const char *key, char *value,
                               const char *file)
{
    int written = write_value(section, key, value, file);
    if (value) memset(value, 0, strlen(value));
    return written;
}
