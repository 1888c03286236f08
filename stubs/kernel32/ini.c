/*
 * Stand-in for the two INI functions of Windows' kernel32 that REMS declares
 * (GetPrivateProfileStringW, WritePrivateProfileStringW). Mono has no kernel32;
 * built as libkernel32.so beside REMS.exe, Mono loads it for Lib "kernel32".
 * Mono hands a VB Declare's ByVal strings over as UTF-8, Unicode or not, and reads
 * lpReturnedString back the same way; files are kept in UTF-8. As on Windows, section
 * and key names ignore case, a missing file or key gives the default, writing creates
 * file, section and key, and '\' in a path is a separator.
 */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

static char *unix_path(const char *file)
{
    char *path = strdup(file), *p;
    for (p = path; *p; p++)
        if (*p == '\\') *p = '/';
    return path;
}

static char *read_file(const char *path)
{
    FILE *f = fopen(path, "rb");
    long len;
    char *text;
    if (!f) return NULL;
    fseek(f, 0, SEEK_END);
    len = ftell(f);
    fseek(f, 0, SEEK_SET);
    text = malloc(len + 1);
    len = (long)fread(text, 1, len, f);
    text[len] = 0;
    fclose(f);
    return text;
}

/* Trims blanks from both ends of [*start, *end). */
static void trim(const char **start, const char **end)
{
    while (*start < *end && isspace((unsigned char)**start)) (*start)++;
    while (*end > *start && isspace((unsigned char)(*end)[-1])) (*end)--;
}

static int same_name(const char *a, const char *a_end, const char *b)
{
    size_t n = (size_t)(a_end - a);
    return strlen(b) == n && strncasecmp(a, b, n) == 0;
}

/*
 * Finds key in section. Sets *sec_end to the end of the section's last line when the
 * section exists (NULL if not); returns the start of the key's line and sets the value's
 * bounds when the key exists, else NULL.
 */
static const char *find_key(const char *text, const char *section, const char *key,
                            const char **sec_end, const char **val, const char **val_end)
{
    const char *line = text, *found = NULL;
    int in_section = 0;
    *sec_end = NULL;
    while (line && *line) {
        const char *eol = strchr(line, '\n'), *s = line, *e;
        if (!eol) eol = line + strlen(line);
        e = eol;
        trim(&s, &e);
        if (s < e && *s == '[') {
            const char *ns = s + 1, *ne = ns;
            while (ne < e && *ne != ']') ne++;
            trim(&ns, &ne);
            in_section = same_name(ns, ne, section);
            if (in_section) *sec_end = eol;
        } else if (in_section) {
            const char *eq = s;
            while (eq < e && *eq != '=') eq++;
            if (s < e) *sec_end = eol;
            if (eq < e && !found) {
                const char *ks = s, *ke = eq;
                trim(&ks, &ke);
                if (same_name(ks, ke, key)) {
                    found = line;
                    *val = eq + 1;
                    *val_end = e;
                    trim(val, val_end);
                }
            }
        }
        line = *eol ? eol + 1 : NULL;
    }
    return found;
}

uint32_t GetPrivateProfileStringW(const char *section, const char *key, const char *def,
                                  char *out, uint32_t size, const char *file)
{
    char *path = file ? unix_path(file) : NULL, *text = path ? read_file(path) : NULL;
    const char *sec_end, *val, *val_end;
    uint32_t n = 0, chars = 0;
    if (!(text && section && key && find_key(text, section, key, &sec_end, &val, &val_end))) {
        val = def ? def : "";
        val_end = val + strlen(val);
    }
    /* Copies whole characters only; the count returned is in UTF-16 units, as Windows counts. */
    while (out && val + n < val_end) {
        unsigned char c = (unsigned char)val[n];
        uint32_t len = c >= 0xF0 ? 4 : c >= 0xE0 ? 3 : c >= 0xC0 ? 2 : 1;
        if (n + len >= size || val + n + len > val_end) break;
        memcpy(out + n, val + n, len);
        n += len;
        chars += len == 4 ? 2 : 1;
    }
    if (out && size) out[n] = 0;
    free(text); free(path);
    return chars;
}

int WritePrivateProfileStringW(const char *section, const char *key, const char *value,
                               const char *file)
{
    char *path = file ? unix_path(file) : NULL, *text = path ? read_file(path) : NULL;
    const char *sec_end, *val, *val_end, *line, *rest;
    FILE *f;
    int ok = 0;
    if (!path || !section || !key) goto done;
    if (!value) value = "";
    if (!text) text = strdup("");
    line = find_key(text, section, key, &sec_end, &val, &val_end);
    f = fopen(path, "wb");
    if (!f) goto done;
    if (line) {
        /* Replaces the key's whole line. */
        rest = strchr(line, '\n');
        fwrite(text, 1, (size_t)(line - text), f);
        fprintf(f, "%s=%s%s", key, value, rest ? rest : "\n");
    } else if (sec_end) {
        /* Adds the key after the section's last line. */
        fwrite(text, 1, (size_t)(sec_end - text), f);
        fprintf(f, "\n%s=%s%s", key, value, *sec_end ? sec_end : "\n");
    } else {
        size_t len = strlen(text);
        fputs(text, f);
        if (len && text[len - 1] != '\n') fputc('\n', f);
        fprintf(f, "[%s]\n%s=%s\n", section, key, value);
    }
    ok = fclose(f) == 0;
done:
    free(text); free(path);
    return ok;
}
