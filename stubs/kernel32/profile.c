/*
 * Stand-in for the Windows profile API of kernel32, for running dpcins under Mono on Linux.
 * Mono sends ini_Ctrl's KERNEL32.DLL calls to its own process, so this library, loaded with
 * LD_PRELOAD, serves the two functions that it calls: GetPrivateProfileString and
 * WritePrivateProfileString. They read and write the INI file for real: sections and keys
 * match without regard to case, '\' in the file name is a path separator, strings are UTF-8.
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

/* The whole file as a string ("" when it cannot be read), '\' in its name taken as '/'. */
static char *read_profile(const char *file, char *path, size_t size)
{
    char *text, *p;
    long n = 0;
    FILE *f;

    snprintf(path, size, "%s", file);
    for (p = path; *p; p++)
        if (*p == '\\')
            *p = '/';
    f = fopen(path, "rb");
    if (f && fseek(f, 0, SEEK_END) == 0)
        n = ftell(f);
    text = calloc(1, n > 0 ? n + 1 : 1);
    if (f) {
        rewind(f);
        n = fread(text, 1, n > 0 ? n : 0, f);
        text[n] = '\0';
        fclose(f);
    }
    return text;
}

/* Points *s and *e at the text between them with blanks cut from both ends. */
static void trim(const char **s, const char **e)
{
    while (*s < *e && (**s == ' ' || **s == '\t'))
        (*s)++;
    while (*e > *s && ((*e)[-1] == ' ' || (*e)[-1] == '\t' || (*e)[-1] == '\r' || (*e)[-1] == '\n'))
        (*e)--;
}

static int same(const char *s, const char *e, const char *name)
{
    return (size_t)(e - s) == strlen(name) && strncasecmp(s, name, e - s) == 0;
}

/*
 * Looks for key in section app. Returns 1 when found, with the key's line in [*line, *next)
 * and its value in [*val, *val_end). *sec_end is the offset after the section's last line,
 * where a new key goes, or -1 when the section is missing.
 */
static int find(const char *text, const char *app, const char *key, const char **line,
                const char **next, const char **val, const char **val_end, long *sec_end)
{
    const char *l, *n, *s, *e, *eq, *k;
    int in = 0;

    *sec_end = -1;
    for (l = text; *l; l = n) {
        n = strchr(l, '\n');
        n = n ? n + 1 : l + strlen(l);
        s = l;
        e = n;
        trim(&s, &e);
        if (s < e && *s == '[') {
            eq = memchr(s, ']', e - s);
            s++;
            e = eq ? eq : e;
            trim(&s, &e);
            in = same(s, e, app);
            if (in)
                *sec_end = n - text;
        } else if (in && s < e) {
            *sec_end = n - text;
            eq = memchr(s, '=', e - s);
            k = eq;
            if (eq)
                trim(&s, &k);
            if (eq && same(s, k, key)) {
                *val = eq + 1;
                *val_end = e;
                trim(val, val_end);
                *line = l;
                *next = n;
                return 1;
            }
        }
    }
    return 0;
}

int GetPrivateProfileString(const char *app, const char *key, const char *def, char *buf,
                            unsigned int size, const char *file)
{
    char path[4096], *text = read_profile(file, path, sizeof path);
    const char *line, *next, *val = def, *end = def + strlen(def);
    long sec_end;
    size_t n;

    if (!find(text, app, key, &line, &next, &val, &end, &sec_end))
        trim(&val, &end);
    n = end - val;
    if (size == 0) {
        free(text);
        return 0;
    }
    if (n > size - 1) {
        n = size - 1;
        while (n > 0 && ((unsigned char)val[n] & 0xC0) == 0x80)
            n--;
    }
    memcpy(buf, val, n);
    buf[n] = '\0';
    free(text);
    return (int)n;
}

int WritePrivateProfileString(const char *app, const char *key, const char *value,
                              const char *file)
{
    char path[4096], *text = read_profile(file, path, sizeof path);
    const char *line, *next, *val, *end;
    long sec_end;
    size_t len = strlen(text);
    FILE *f;

    if (!find(text, app, key, &line, &next, &val, &end, &sec_end))
        line = next = text + (sec_end >= 0 ? (size_t)sec_end : len);
    f = fopen(path, "wb");
    if (!f) {
        free(text);
        return 0;
    }
    fwrite(text, 1, line - text, f);
    if (line > text && line[-1] != '\n')
        fputs("\r\n", f);
    if (sec_end < 0)
        fprintf(f, "[%s]\r\n", app);
    fprintf(f, "%s=%s\r\n", key, value ? value : "");
    fwrite(next, 1, text + len - next, f);
    free(text);
    return fclose(f) == 0;
}
