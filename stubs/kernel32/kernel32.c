/* Stand-in for Windows' kernel32: GetPrivateProfileStringA and WritePrivateProfileStringA only,
 * the INI functions that the program's Declare lines call. Built by build.sh as libkernel32.so
 * beside each exe, where Mono finds it for "kernel32" (and for "kernel32.dll" through the dllmap
 * in LandeLia's App.config).
 * Sections and keys match without regard to case; a backslash in the path is a separator. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

static char *unix_path(const char *path)
{
    char *p = strdup(path), *c;
    for (c = p; *c; c++)
        if (*c == '\\') *c = '/';
    return p;
}

static char *trim(char *s)
{
    char *e = s + strlen(s);
    while (isspace((unsigned char)*s)) s++;
    while (e > s && isspace((unsigned char)e[-1])) *--e = 0;
    return s;
}

/* Reads the whole file; *len gets its size. NULL when the file can't be read. */
static char *read_all(const char *path, long *len)
{
    FILE *f = fopen(path, "rb");
    char *buf;
    if (!f) return NULL;
    fseek(f, 0, SEEK_END);
    *len = ftell(f);
    fseek(f, 0, SEEK_SET);
    buf = malloc(*len + 1);
    *len = (long)fread(buf, 1, *len, f);
    buf[*len] = 0;
    fclose(f);
    return buf;
}

/* A line is "[section]" when it opens with a bracket; returns 1 for the section asked for. */
static int is_section(const char *line, const char *section)
{
    char tmp[1024], *t, *end;
    snprintf(tmp, sizeof tmp, "%s", line);
    t = trim(tmp);
    if (*t != '[' || !(end = strchr(t, ']'))) return 0;
    *end = 0;
    return section == NULL || strcasecmp(trim(t + 1), section) == 0;
}

/* Returns the value part of "key=value" when the line holds the key, else NULL. */
static char *key_value(char *line, const char *key)
{
    char *eq = strchr(line, '=');
    if (!eq) return NULL;
    *eq = 0;
    if (strcasecmp(trim(line), key) != 0) { *eq = '='; return NULL; }
    *eq = '=';
    return trim(eq + 1);
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *def,
                             char *ret, int size, const char *file)
{
    char *path = unix_path(file), *buf, *line, *save = NULL, *val = NULL;
    const char *found = def ? def : "";
    int in_section = 0, n;
    long len;

    if (size <= 0) { free(path); return 0; }
    buf = read_all(path, &len);
    if (buf)
        for (line = strtok_r(buf, "\r\n", &save); line; line = strtok_r(NULL, "\r\n", &save)) {
            if (is_section(line, NULL)) { in_section = is_section(line, section); continue; }
            if (in_section && (val = key_value(line, key))) { found = val; break; }
        }
    n = (int)strlen(found);
    if (n > size - 1) n = size - 1;
    memcpy(ret, found, n);
    ret[n] = 0;
    free(buf);
    free(path);
    return n;
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value, const char *file)
{
    char *path = unix_path(file), *buf, *line, *next, *copy, *val;
    long len = 0;
    int in_section = 0, done = 0;
    FILE *f;

    buf = read_all(path, &len);
    if (!buf) buf = calloc(1, 1);
    if (!value) value = "";
    f = fopen(path, "wb");
    if (!f) { free(buf); free(path); return 0; }
    for (line = buf; *line; line = next) {
        next = line + strcspn(line, "\n");
        if (*next) next++;
        copy = strndup(line, next - line);
        copy[strcspn(copy, "\r\n")] = 0;
        if (!done && is_section(copy, NULL)) {
            if (in_section) { fprintf(f, "%s=%s\r\n", key, value); done = 1; }
            in_section = is_section(copy, section);
        } else if (!done && in_section && (val = key_value(copy, key))) {
            fprintf(f, "%s=%s\r\n", key, value);
            done = 1;
            free(copy);
            continue;
        }
        fwrite(line, 1, next - line, f);
        if (next[-1] != '\n') fputs("\r\n", f);
        free(copy);
    }
    if (!done && in_section) fprintf(f, "%s=%s\r\n", key, value);
    else if (!done) fprintf(f, "[%s]\r\n%s=%s\r\n", section, key, value);
    fclose(f);
    free(buf);
    free(path);
    return 1;
}
