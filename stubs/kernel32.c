/*
 * Stand-in for the two ini functions of Windows' kernel32 that Module1 declares:
 * GetPrivateProfileStringW and WritePrivateProfileStringW. Built as libkernel32.so
 * beside KBoost.exe, where Mono finds it for `Declare ... Lib "kernel32"`.
 * Mono hands the strings over as UTF-8 and the path with its backslashes; the file
 * is kept as UTF-8 text, one "[section]" header or "key=value" line a line.
 * Mono also copies every string argument back after the call, reading as many bytes
 * as the string had characters: release_arguments leaves that many bytes whole.
 */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

static char *read_file(const char *path, long *len)
{
    FILE *f = fopen(path, "rb");
    char *text;
    *len = 0;
    if (!f)
        return NULL;
    fseek(f, 0, SEEK_END);
    *len = ftell(f);
    fseek(f, 0, SEEK_SET);
    text = malloc(*len + 1);
    *len = (long)fread(text, 1, *len, f);
    text[*len] = 0;
    fclose(f);
    return text;
}

static char *unix_path(const char *path)
{
    char *p = strdup(path), *c;
    for (c = p; *c; c++)
        if (*c == '\\')
            *c = '/';
    return p;
}

/* Compares the text from s to e, blanks around it dropped, with name, ignoring case. */
static int same_name(const char *s, const char *e, const char *name)
{
    while (s < e && isspace((unsigned char)*s))
        s++;
    while (e > s && isspace((unsigned char)e[-1]))
        e--;
    return (size_t)(e - s) == strlen(name) && strncasecmp(s, name, e - s) == 0;
}

/*
 * Finds the line of key in section. Sets *line and *next to its start and the start
 * of the line after it, or, with no such key, *line to NULL and *next to the end of
 * the section (NULL when the section is missing too).
 */
static void find_key(char *text, const char *section, const char *key, char **line, char **next)
{
    char *s = text, *e, *eq;
    int inside = 0;
    *line = *next = NULL;
    while (s && *s) {
        e = strchr(s, '\n');
        e = e ? e + 1 : s + strlen(s);
        char *t = s;
        while (t < e && isspace((unsigned char)*t))
            t++;
        if (*t == '[') {
            char *close = memchr(t, ']', e - t);
            if (inside)
                return;
            inside = close && same_name(t + 1, close, section);
            if (inside)
                *next = e;
        } else if (inside) {
            eq = memchr(t, '=', e - t);
            if (eq && same_name(t, eq, key)) {
                *line = s;
                *next = e;
                return;
            }
            if (t < e)
                *next = e;
        }
        s = e;
    }
}

/* Number of UTF-16 units in the UTF-8 text of n bytes, the count that the caller cuts the result by. */
static int utf16_length(const char *s, size_t n)
{
    int count = 0;
    size_t i;
    for (i = 0; i < n; i++) {
        unsigned char c = (unsigned char)s[i];
        if ((c & 0xC0) != 0x80)
            count += c >= 0xF0 ? 2 : 1;
    }
    return count;
}

/* Leaves the first bytes of s, as many as its characters, whole UTF-8 characters, the rest blanks. */
static void release_argument(char *s)
{
    size_t count, keep = 0, i = 0;
    if (!s)
        return;
    count = utf16_length(s, strlen(s));
    while (s[i] && i <= count) {
        if (((unsigned char)s[i] & 0xC0) != 0x80)
            keep = i;
        i++;
    }
    if (i <= count)
        keep = i;
    memset(s + keep, ' ', count - keep);
}

static void release_arguments(char *a, char *b, char *c, char *d)
{
    release_argument(a);
    release_argument(b);
    release_argument(c);
    release_argument(d);
}

int GetPrivateProfileStringW(char *section, char *key, char *def,
                             char *buffer, int size, char *file)
{
    char *path = unix_path(file), *line, *next, *value, *end;
    long len;
    char *text = read_file(path, &len);
    size_t n;
    free(path);
    value = def ? (char *)def : "";
    end = value + strlen(value);
    if (text) {
        find_key(text, section, key, &line, &next);
        if (line) {
            value = strchr(line, '=') + 1;
            end = next;
        }
    }
    while (value < end && (*value == ' ' || *value == '\t'))
        value++;
    while (end > value && isspace((unsigned char)end[-1]))
        end--;
    n = end - value;
    if (n + 1 > (size_t)size)
        n = size - 1;
    while (n > 0 && ((unsigned char)value[n] & 0xC0) == 0x80 && value + n < end)
        n--;
    memcpy(buffer, value, n);
    buffer[n] = 0;
    free(text);
    release_arguments(section, key, def, file);
    return utf16_length(buffer, n);
}

int WritePrivateProfileStringW(char *section, char *key, char *value, char *file)
{
    char *path = unix_path(file), *line, *next, *text;
    long len;
    FILE *f;
    text = read_file(path, &len);
    if (!text)
        text = calloc(1, 1);
    find_key(text, section, key, &line, &next);
    f = fopen(path, "wb");
    free(path);
    if (!f) {
        free(text);
        release_arguments(section, key, value, file);
        return 0;
    }
    if (!next) {
        /* A new section at the end of the file. */
        fputs(text, f);
        if (len > 0 && text[len - 1] != '\n')
            fputs("\r\n", f);
        fprintf(f, "[%s]\r\n%s=%s\r\n", section, key, value);
    } else {
        char *cut = line ? line : next;
        fwrite(text, 1, cut - text, f);
        if (cut > text && cut[-1] != '\n')
            fputs("\r\n", f);
        fprintf(f, "%s=%s\r\n", key, value);
        fputs(next, f);
    }
    fclose(f);
    free(text);
    release_arguments(section, key, value, file);
    return 1;
}
