/*
 * Stand-in for Windows' kernel32 profile calls, GetPrivateProfileStringA and
 * WritePrivateProfileStringA, built as libkernel32.so beside PilotAid.exe, where Mono looks for
 * Lib "kernel32". The file is INI: [Section] headers and Key=Value lines, names matched without
 * regard to case.
 */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

/* The file's lines, split in place in *text; NULL when it can't be read. */
static char **read_lines(const char *file_name, char **text, int *count)
{
    FILE *file = fopen(file_name, "rb");
    char **lines;
    long size;

    *count = 0;
    *text = NULL;
    if (!file)
        return NULL;
    fseek(file, 0, SEEK_END);
    size = ftell(file);
    rewind(file);
    *text = malloc(size + 1);
    lines = malloc((size + 1) * sizeof(char *));
    size = fread(*text, 1, size, file);
    fclose(file);
    (*text)[size] = '\0';
    for (char *line = *text, *end; line < *text + size; line = end + 1) {
        lines[(*count)++] = line;
        end = strchr(line, '\n');
        if (!end)
            break;
        *end = '\0';
    }
    return lines;
}

/* Trims spaces off both ends of a range: returns its new start, and its new end in *trimmed_end. */
static char *trim(char *start, char *end, char **trimmed_end)
{
    while (start < end && isspace((unsigned char)*start))
        start++;
    while (end > start && isspace((unsigned char)end[-1]))
        end--;
    *trimmed_end = end;
    return start;
}

/* Whether the line is the header of the section; *header tells whether it is any header. */
static int is_section(char *line, const char *section, int *header)
{
    char *end, *name = trim(line, line + strlen(line), &end);

    *header = name < end && *name == '[' && end[-1] == ']';
    if (!*header)
        return 0;
    name = trim(name + 1, end - 1, &end);
    return (size_t)(end - name) == strlen(section) && strncasecmp(name, section, end - name) == 0;
}

/* The value when the line holds the key, else NULL; the value is copied to a new string. */
static char *key_value(char *line, const char *key)
{
    char *equals = strchr(line, '='), *end, *name, *value, *copy;

    if (!equals)
        return NULL;
    name = trim(line, equals, &end);
    if ((size_t)(end - name) != strlen(key) || strncasecmp(name, key, end - name) != 0)
        return NULL;
    value = trim(equals + 1, equals + 1 + strlen(equals + 1), &end);
    copy = malloc(end - value + 1);
    memcpy(copy, value, end - value);
    copy[end - value] = '\0';
    return copy;
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *default_value,
                             char *returned, int size, const char *file_name)
{
    int count, in_section = 0, header;
    char *text, **lines = read_lines(file_name, &text, &count);
    char *value = NULL;
    size_t length;

    for (int i = 0; i < count && !value; i++) {
        int matches = is_section(lines[i], section, &header);
        if (header)
            in_section = matches;
        else if (in_section)
            value = key_value(lines[i], key);
    }
    if (size <= 0)
        length = 0;
    else {
        const char *result = value ? value : default_value ? default_value : "";
        length = strlen(result);
        if (length > (size_t)size - 1)
            length = size - 1;
        memcpy(returned, result, length);
        returned[length] = '\0';
    }
    free(value);
    free(text);
    free(lines);
    return (int)length;
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value,
                               const char *file_name)
{
    int count, in_section = 0, header, section_line = -1, last_line = -1, key_line = -1;
    char *text, **lines = read_lines(file_name, &text, &count);
    FILE *file;

    for (int i = 0; i < count && key_line < 0; i++) {
        int matches = is_section(lines[i], section, &header);
        char *old;
        if (header) {
            in_section = matches && section_line < 0;
            if (in_section)
                section_line = last_line = i;
        } else if (in_section && (old = key_value(lines[i], key))) {
            key_line = i;
            free(old);
        } else if (in_section && lines[i][strspn(lines[i], " \t\r")])
            last_line = i;
    }

    file = fopen(file_name, "wb");
    if (file) {
        for (int i = 0; i < count; i++) {
            if (i == key_line)
                fprintf(file, "%s=%s\n", key, value);
            else
                fprintf(file, "%s\n", lines[i]);
            if (i == last_line && key_line < 0)
                fprintf(file, "%s=%s\n", key, value);
        }
        if (section_line < 0)
            fprintf(file, "[%s]\n%s=%s\n", section, key, value);
    }
    free(text);
    free(lines);
    return file && fclose(file) == 0;
}
