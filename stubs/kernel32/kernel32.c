/*
 * Stand-in for the three KERNEL32 private-profile calls that IniFileHandler declares
 * (GetPrivateProfileStringA, GetPrivateProfileIntA, WritePrivateProfileStringA), for Mono on
 * Linux, where no kernel32 holds them. src/App.config maps kernel32.dll onto the
 * libkernel32.so that the build makes from this file beside YUKIN.exe. It reads and writes the
 * ini file it is given: "[section]" lines and "key=value" lines, names compared without case,
 * spaces around names and values trimmed. Strings pass through as the bytes Mono hands over.
 */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

#define LINE_MAX_LEN 4096

static char *trim(char *s)
{
    char *end;
    while (isspace((unsigned char)*s))
        s++;
    end = s + strlen(s);
    while (end > s && isspace((unsigned char)end[-1]))
        *--end = '\0';
    return s;
}

/* If line is "[name]", returns name trimmed, else NULL. Changes line. */
static char *section_of(char *line)
{
    char *s = trim(line), *close;
    if (*s != '[' || (close = strchr(s, ']')) == NULL)
        return NULL;
    *close = '\0';
    return trim(s + 1);
}

/* If line is "key=value", splits it, returns the key trimmed and sets *value, else NULL. */
static char *key_of(char *line, char **value)
{
    char *eq = strchr(line, '=');
    if (eq == NULL)
        return NULL;
    *eq = '\0';
    *value = trim(eq + 1);
    return trim(line);
}

/* Copies the value of section/key into out (size bytes); returns 1 when the key was found. */
static int find_value(const char *app, const char *key, const char *file, char *out, size_t size)
{
    char line[LINE_MAX_LEN], copy[LINE_MAX_LEN], *name, *value;
    int in_section = 0, found = 0;
    FILE *f;
    if (app == NULL || key == NULL || file == NULL || (f = fopen(file, "r")) == NULL)
        return 0;
    while (!found && fgets(line, sizeof line, f) != NULL) {
        if ((name = section_of(strcpy(copy, line))) != NULL)
            in_section = strcasecmp(name, app) == 0;
        else if (in_section && (name = key_of(line, &value)) != NULL && strcasecmp(name, key) == 0) {
            snprintf(out, size, "%s", value);
            found = 1;
        }
    }
    fclose(f);
    return found;
}

int GetPrivateProfileStringA(const char *app, const char *key, const char *def, char *buf,
                             int size, const char *file)
{
    if (size <= 0)
        return 0;
    if (!find_value(app, key, file, buf, (size_t)size))
        snprintf(buf, (size_t)size, "%s", def == NULL ? "" : def);
    return (int)strlen(buf);
}

int GetPrivateProfileIntA(const char *app, const char *key, int def, const char *file)
{
    char value[LINE_MAX_LEN];
    if (!find_value(app, key, file, value, sizeof value))
        return def;
    /* Leading digits only: " 42" (as SetProfileInt writes it) is trimmed to 42, "12abc" gives
     * 12, and text that starts with no digit, a minus sign included, gives 0. */
    return isdigit((unsigned char)value[0]) ? atoi(value) : 0;
}

/* Writes key=value into section, creating the file, the section or the key as needed, and
 * keeping every other line as it was. Returns 1 on success, 0 on failure. */
int WritePrivateProfileStringA(const char *app, const char *key, const char *value,
                               const char *file)
{
    char line[LINE_MAX_LEN], copy[LINE_MAX_LEN], *name, *old, *text = NULL;
    size_t length = 0;
    int in_section = 0, section_seen = 0, written = 0;
    FILE *f;
    if (app == NULL || key == NULL || value == NULL || file == NULL)
        return 0;
    if ((f = fopen(file, "r")) != NULL) {
        fseek(f, 0, SEEK_END);
        length = (size_t)ftell(f);
        rewind(f);
        text = malloc(length + 1);
        length = fread(text, 1, length, f);
        text[length] = '\0';
        fclose(f);
    }
    if ((f = fopen(file, "w")) == NULL) {
        free(text);
        return 0;
    }
    for (char *p = text; p != NULL && *p != '\0';) {
        char *next = strchr(p, '\n');
        size_t n = next != NULL ? (size_t)(next - p + 1) : strlen(p);
        snprintf(line, sizeof line, "%.*s", (int)n, p);
        p += n;
        strcpy(copy, line);
        if ((name = section_of(copy)) != NULL) {
            if (in_section && !written) {
                fprintf(f, "%s=%s\n", key, value);
                written = 1;
            }
            in_section = strcasecmp(name, app) == 0;
            section_seen |= in_section;
        } else if (in_section && !written && (name = key_of(copy, &old)) != NULL
                   && strcasecmp(name, key) == 0) {
            fprintf(f, "%s=%s\n", key, value);
            written = 1;
            continue;
        }
        fputs(line, f);
        if (next == NULL)
            fputc('\n', f);
    }
    if (!written) {
        if (!section_seen)
            fprintf(f, "[%s]\n", app);
        fprintf(f, "%s=%s\n", key, value);
    }
    free(text);
    return fclose(f) == 0;
}
