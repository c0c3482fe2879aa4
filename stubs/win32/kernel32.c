/* Stand-in for the Windows kernel32.dll functions that the programs call through Declare,
 * built as libkernel32.so for Mono (build.sh). Only the called functions are here:
 * GetPrivateProfileStringA (SeltaVik's imports), GetTempPathA and GetLocaleInfoA (Uninstall,
 * ClearTemp), GlobalAddAtomA and GlobalDeleteAtom (SeltaVik's hotkey ids) and
 * GetShortPathNameA (SoundPlayer). */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

static unsigned copy_out(const char *text, char *buf, unsigned size)
{
    unsigned n = (unsigned)strlen(text);
    if (size == 0 || buf == NULL) return 0;
    if (n > size - 1) n = size - 1;
    memcpy(buf, text, n);
    buf[n] = 0;
    return n;
}

static char *trim(char *s)
{
    char *e;
    while (isspace((unsigned char)*s)) s++;
    e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1])) *--e = 0;
    return s;
}

/* A Windows path as this machine opens it: "\\" separates folders as "/" does. */
static FILE *open_windows_path(const char *path, const char *mode)
{
    char unix_path[4096], *p;
    snprintf(unix_path, sizeof unix_path, "%s", path);
    for (p = unix_path; *p; p++)
        if (*p == '\\') *p = '/';
    return fopen(unix_path, mode);
}

/* An INI reader: sections and keys are found without regard to case; a NULL key gives every
 * key name of the section, each followed by a NUL; the default is given when the file or the
 * key is missing. At most size - 1 characters are copied, and their count is returned. */
unsigned GetPrivateProfileStringA(const char *section, const char *key, const char *deflt,
                                  char *buf, unsigned size, const char *file)
{
    FILE *f = file ? open_windows_path(file, "r") : NULL;
    char line[4096], *names = NULL;
    size_t used = 0;
    int inside = 0;
    unsigned n;
    if (f) {
        names = calloc(1, 1);
        while (fgets(line, sizeof line, f)) {
            char *s = trim(line), *eq;
            if (*s == '[') {
                char *end = strchr(s, ']');
                if (end) *end = 0;
                inside = section && strcasecmp(trim(s + 1), section) == 0;
                continue;
            }
            if (!inside || *s == ';' || (eq = strchr(s, '=')) == NULL) continue;
            *eq = 0;
            if (key == NULL) {
                size_t len = strlen(trim(s));
                names = realloc(names, used + len + 2);
                memcpy(names + used, trim(s), len + 1);
                used += len + 1;
                names[used] = 0;
            } else if (strcasecmp(trim(s), key) == 0) {
                char *value = trim(eq + 1);
                size_t len = strlen(value);
                if (len >= 2 && (value[0] == '"' || value[0] == '\'') && value[len - 1] == value[0]) {
                    value[len - 1] = 0;
                    value++;
                }
                fclose(f);
                free(names);
                return copy_out(value, buf, size);
            }
        }
        fclose(f);
        if (key == NULL && size > 0 && buf) {
            n = used > size - 1 ? size - 1 : (unsigned)used;
            memcpy(buf, names, n);
            buf[n] = 0;
            free(names);
            return n;
        }
        free(names);
    }
    return copy_out(deflt ? deflt : "", buf, size);
}

/* The temp folder: TMPDIR, else /tmp/, ending in a separator. Returns its length. */
unsigned GetTempPathA(unsigned size, char *buf)
{
    const char *dir = getenv("TMPDIR");
    char path[4096];
    if (dir == NULL || *dir == 0) dir = "/tmp/";
    snprintf(path, sizeof path, "%s%s", dir, dir[strlen(dir) - 1] == '/' ? "" : "/");
    if (strlen(path) + 1 > size) return (unsigned)strlen(path) + 1;
    return copy_out(path, buf, size);
}

/* LOCALE_SENGLANGUAGE (0x1001): the English name of the language in LANG, "Czech" for cs and
 * "English" otherwise. Returns the count with the closing NUL, 0 for other types. */
int GetLocaleInfoA(unsigned locale, unsigned type, char *buf, int size)
{
    const char *lang = getenv("LANG");
    const char *name = (lang && strncasecmp(lang, "cs", 2) == 0) ? "Czech" : "English";
    (void)locale;
    if (type != 0x1001) return 0;
    if (size == 0) return (int)strlen(name) + 1;
    if ((int)strlen(name) + 1 > size) return 0;
    return (int)copy_out(name, buf, (unsigned)size) + 1;
}

/* An atom table: the same string (any case) gives the same atom, ids from 0xC000. */
#define ATOMS 256
static char *atom_name[ATOMS];
static int atom_count[ATOMS];

unsigned GlobalAddAtomA(const char *name)
{
    int i, free_slot = -1;
    if (name == NULL || *name == 0) return 0;
    for (i = 0; i < ATOMS; i++) {
        if (atom_name[i] && strcasecmp(atom_name[i], name) == 0) {
            atom_count[i]++;
            return 0xC000 + i;
        }
        if (!atom_name[i] && free_slot < 0) free_slot = i;
    }
    if (free_slot < 0) return 0;
    atom_name[free_slot] = strdup(name);
    atom_count[free_slot] = 1;
    return 0xC000 + free_slot;
}

/* Returns 0 when the atom was released, the atom itself when it is unknown. */
unsigned GlobalDeleteAtom(unsigned atom)
{
    int i = (int)atom - 0xC000;
    if (i < 0 || i >= ATOMS || !atom_name[i]) return atom;
    if (--atom_count[i] == 0) {
        free(atom_name[i]);
        atom_name[i] = NULL;
    }
    return 0;
}

/* No 8.3 names here: the path as it is. Returns its length, or the size needed. */
unsigned GetShortPathNameA(const char *path, char *buf, unsigned size)
{
    if (path == NULL) return 0;
    if (strlen(path) + 1 > size) return (unsigned)strlen(path) + 1;
    return copy_out(path, buf, size);
}
