/*
 * Stand-in for the one function of the Windows kernel32 library that the password manager calls:
 * WritePrivateProfileStringA sets key=value in [section] of an .ini file, adding the section or the
 * key where it is missing. Backslashes in the file name are taken as '/'. Built as libkernel32.so
 * beside App.exe, where mono looks for "kernel32".
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define MAX_LINES 4096
#define MAX_LINE 1024

static int is_section(const char *line) { return line[0] == '['; }

static int is_key(const char *line, const char *key, size_t key_len)
{
    return strncmp(line, key, key_len) == 0 && line[key_len] == '=';
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value, const char *file_name)
{
    static char lines[MAX_LINES][MAX_LINE];
    char path[4096], header[MAX_LINE], entry[MAX_LINE];
    int count = 0, start = -1, end, i;
    size_t key_len = strlen(key);
    FILE *f;

    snprintf(path, sizeof path, "%s", file_name);
    for (char *p = path; *p; p++)
        if (*p == '\\') *p = '/';
    snprintf(header, sizeof header, "[%s]", section);
    snprintf(entry, sizeof entry, "%s=%s", key, value);

    if ((f = fopen(path, "r")) != NULL) {
        while (count < MAX_LINES && fgets(lines[count], MAX_LINE, f)) {
            lines[count][strcspn(lines[count], "\r\n")] = '\0';
            if (start < 0 && strcmp(lines[count], header) == 0) start = count;
            count++;
        }
        fclose(f);
    }

    if (start < 0) {
        /* The section is new: it goes at the end of the file. */
        if (count + 2 > MAX_LINES) return 0;
        strcpy(lines[count++], header);
        strcpy(lines[count++], entry);
    } else {
        /* The section runs until the next section, an empty line or the end of the file. */
        for (end = start + 1; end < count && lines[end][0] != '\0' && !is_section(lines[end]); end++)
            if (is_key(lines[end], key, key_len)) break;
        if (end < count && is_key(lines[end], key, key_len)) {
            strcpy(lines[end], entry);
        } else {
            if (count + 1 > MAX_LINES) return 0;
            for (i = count; i > end; i--) strcpy(lines[i], lines[i - 1]);
            strcpy(lines[end], entry);
            count++;
        }
    }

    if ((f = fopen(path, "w")) == NULL) return 0;
    for (i = 0; i < count; i++) fprintf(f, "%s\r\n", lines[i]);
    fclose(f);
    return 1;
}
