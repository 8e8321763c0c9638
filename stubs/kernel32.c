/* Stand-in for the Windows kernel32 INI functions that modINI calls
 * (GetPrivateProfileStringW, WritePrivateProfileStringW), built as libkernel32.so.
 * [Section] and key=value lines, the file kept as UTF-8. Though the names end in W, Mono hands
 * every String of modINI's VB Declares (a ByVal String there is a VBByRefStr buffer) as UTF-8
 * and reads the returned buffer back as UTF-8, so that is what these take and give.
 * Backslashes in the file path are read as slashes, as MONO_IOMAP does for managed code. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

static char *file_path(const char *s)
{
    char *p, *path = strdup(s);
    for (p = path; *p; p++) if (*p == '\\') *p = '/';
    return path;
}

static char *trim(char *s)
{
    char *e = s + strlen(s);
    while (isspace((unsigned char)*s)) s++;
    while (e > s && isspace((unsigned char)e[-1])) e--;
    *e = 0;
    return s;
}

/* Reads the whole file into lines; returns the line count, 0 for a missing file. */
static int read_lines(const char *path, char ***lines)
{
    char buf[4096];
    int n = 0;
    FILE *f = fopen(path, "r");
    *lines = NULL;
    if (!f) return 0;
    while (fgets(buf, sizeof buf, f)) {
        buf[strcspn(buf, "\r\n")] = 0;
        *lines = realloc(*lines, (n + 1) * sizeof(char *));
        (*lines)[n++] = strdup(buf);
    }
    fclose(f);
    return n;
}

/* Is this line "[section]"? */
static int is_section(const char *line, const char *section)
{
    char *copy = strdup(line), *t = trim(copy);
    size_t len = strlen(t);
    int match = len >= 2 && t[0] == '[' && t[len - 1] == ']';
    if (match && section) {
        t[len - 1] = 0;
        match = strcasecmp(trim(t + 1), section) == 0;
    }
    free(copy);
    return match;
}

/* Is this line "key=..."? The value is stored in *value (a copy) when asked for. */
static int is_key(const char *line, const char *key, char **value)
{
    char *copy = strdup(line), *eq = strchr(copy, '=');
    int match = 0;
    if (eq) {
        *eq = 0;
        match = strcasecmp(trim(copy), key) == 0;
        if (match && value) *value = strdup(trim(eq + 1));
    }
    free(copy);
    return match;
}

int GetPrivateProfileStringW(const char *section, const char *name, const char *def,
                             char *ret, int size, const char *file)
{
    char *path = file_path(file), *value = NULL, **lines;
    const char *src;
    int n = read_lines(path, &lines), i, in_section = 0, bytes = 0, count = 0;

    for (i = 0; i < n && !value; i++) {
        if (is_section(lines[i], NULL)) in_section = is_section(lines[i], section);
        else if (in_section) is_key(lines[i], name, &value);
    }
    src = value ? value : def ? def : "";
    /* Whole UTF-8 characters only, at most size - 1 bytes and the null; the count is in UTF-16 units. */
    while (size > 0 && src[bytes]) {
        unsigned char c = src[bytes];
        int len = c >= 0xF0 ? 4 : c >= 0xE0 ? 3 : c >= 0xC0 ? 2 : 1;
        if (bytes + len > size - 1) break;
        memcpy(ret + bytes, src + bytes, len);
        bytes += len;
        count += len == 4 ? 2 : 1;
    }
    if (size > 0) ret[bytes] = 0;
    for (i = 0; i < n; i++) free(lines[i]);
    free(lines); free(value); free(path);
    return count;
}

int WritePrivateProfileStringW(const char *section, const char *name, const char *value, const char *file)
{
    char *path = file_path(file), **lines;
    int n = read_lines(path, &lines), i, in_section = 0, section_end = -1, key_line = -1;
    FILE *f;

    for (i = 0; i < n && key_line < 0; i++) {
        if (is_section(lines[i], NULL)) {
            in_section = is_section(lines[i], section);
            if (in_section) section_end = i + 1;
        } else if (in_section) {
            if (is_key(lines[i], name, NULL)) key_line = i;
            else if (*lines[i]) section_end = i + 1;
        }
    }
    f = fopen(path, "w");
    if (f) {
        for (i = 0; i < n; i++) {
            if (i == key_line) fprintf(f, "%s=%s\n", name, value ? value : "");
            else fprintf(f, "%s\n", lines[i]);
            if (i + 1 == section_end && key_line < 0) fprintf(f, "%s=%s\n", name, value ? value : "");
        }
        if (section_end < 0) fprintf(f, "[%s]\n%s=%s\n", section, name, value ? value : "");
        fclose(f);
    }
    for (i = 0; i < n; i++) free(lines[i]);
    free(lines); free(path);
    return f != NULL;
}
