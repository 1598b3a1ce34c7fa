/*
 * Stand-in for CeRemote.dll, the link to a Windows Mobile scanner (the SF_PPC* calls of NativeMethods).
 *
 * The device is the folder named by the environment variable SCANNER_WINCE_DIR: a device path
 * such as "\Program Files\Barcode+\EMGM90300_BARCODE.PDB" is that folder plus the path, each
 * component matched without regard to case, as on the device. No such variable or folder means
 * no device is connected. Desktop paths may be written with backslashes; they become '/'.
 * Mono reaches these functions through the <dllmap> of CeRemote.dll in App.config.
 *
 * Return values, as the callers of the SF_PPC* calls test them:
 *   RemoteInit, RemoteDeInit, CeDirectoryExists, CeMakeDirectory: BOOL, nonzero (1) for success.
 *   SendFile, GetFile: short, 0 for success; 1 no device, 2 source missing, 3 destination
 *   cannot be written.
 */
#include <dirent.h>
#include <errno.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/stat.h>

#define NO_DEVICE 1
#define NO_SOURCE 2
#define NO_DEST 3

static int is_dir(const char *path)
{
    struct stat st;
    return stat(path, &st) == 0 && S_ISDIR(st.st_mode);
}

/* The device folder, or NULL when no device is connected. */
static const char *device_root(void)
{
    const char *root = getenv("SCANNER_WINCE_DIR");
    return root && *root && is_dir(root) ? root : NULL;
}

/* Appends "/name" to out, spelt as the entry of the folder out that fits it without regard to
 * case (the same spelling first), or as given when none does. Returns 1 when an entry was found,
 * 0 when none was, -1 when out is too small. */
static int append_component(char *out, size_t size, const char *name, size_t len)
{
    char want[FILENAME_MAX], found[FILENAME_MAX] = "";
    DIR *dir;
    struct dirent *entry;

    if (len >= sizeof want)
        return -1;
    memcpy(want, name, len);
    want[len] = '\0';
    dir = opendir(out);
    if (dir) {
        while ((entry = readdir(dir)) != NULL) {
            if (strcmp(entry->d_name, want) == 0) {
                strcpy(found, want);
                break;
            }
            if (!*found && strcasecmp(entry->d_name, want) == 0)
                strncpy(found, entry->d_name, sizeof found - 1);
        }
        closedir(dir);
    }
    if (*found)
        strcpy(want, found);
    if (strlen(out) + strlen(want) + 2 > size)
        return -1;
    strcat(out, "/");
    strcat(out, want);
    return *found != '\0';
}

/* Maps a device path to a path under the device folder. Every component but the last must
 * exist (folders are made when make_dirs is set). Returns 0 when there is no device or the path
 * cannot be mapped. */
static int device_path(const char *path, char *out, size_t size, int make_dirs)
{
    const char *root = device_root();
    const char *p = path;

    if (!root || !path || strlen(root) >= size)
        return 0;
    strcpy(out, root);
    while (*p) {
        size_t len = strcspn(p, "\\/");
        const char *next = p + len + strspn(p + len, "\\/");
        if (len == 2 && strncmp(p, "..", 2) == 0)
            return 0;
        if (len > 0 && !(len == 1 && *p == '.')) {
            int exists = append_component(out, size, p, len);
            if (exists < 0 || (*next && !exists && !(make_dirs && mkdir(out, 0777) == 0)))
                return 0;
        }
        p = next;
    }
    return 1;
}

/* Copies a desktop path with '\' turned into '/'. */
static void desktop_path(const char *path, char *out, size_t size)
{
    char *c;
    strncpy(out, path ? path : "", size - 1);
    out[size - 1] = '\0';
    for (c = out; *c; c++)
        if (*c == '\\')
            *c = '/';
}

static short copy_file(const char *src, const char *dest)
{
    char buf[65536];
    size_t n;
    short rc = 0;
    FILE *in, *out;
    struct stat st;

    if (stat(src, &st) != 0 || !S_ISREG(st.st_mode) || (in = fopen(src, "rb")) == NULL)
        return NO_SOURCE;
    out = fopen(dest, "wb");
    if (!out) {
        fclose(in);
        return NO_DEST;
    }
    while ((n = fread(buf, 1, sizeof buf, in)) > 0)
        if (fwrite(buf, 1, n, out) != n) {
            rc = NO_DEST;
            break;
        }
    if (ferror(in))
        rc = NO_SOURCE;
    fclose(in);
    if (fclose(out) != 0 && rc == 0)
        rc = NO_DEST;
    return rc;
}

/* iWait is the connect timeout in milliseconds; the folder is there or not at once. */
int RemoteInit(short iWait)
{
    (void) iWait;
    return device_root() != NULL;
}

int RemoteDeInit(void)
{
    return 1;
}

/* Copies the desktop file src to the device file dest. setNull is not used. */
short SendFile(const char *src, const char *dest, int setNull)
{
    char from[4096], to[4096];
    (void) setNull;

    if (!device_root())
        return NO_DEVICE;
    desktop_path(src, from, sizeof from);
    if (!device_path(dest, to, sizeof to, 0) || is_dir(to))
        return NO_DEST;
    return copy_file(from, to);
}

/* Copies the device file src into the desktop folder dest under the name src gives it (the
 * callers pass a folder); a dest that is no folder is taken as the file to write. */
short GetFile(const char *src, const char *dest, int setNull)
{
    char from[4096], to[4096];
    const char *name = src;
    size_t len;
    (void) setNull;

    if (!device_root())
        return NO_DEVICE;
    if (!device_path(src, from, sizeof from, 0))
        return NO_SOURCE;
    desktop_path(dest, to, sizeof to);
    len = strlen(to);
    if ((len > 0 && to[len - 1] == '/') || is_dir(to)) {
        while (strpbrk(name, "\\/"))
            name = strpbrk(name, "\\/") + 1;
        if (len > 0 && to[len - 1] != '/')
            strcat(to, "/");
        if (strlen(to) + strlen(name) >= sizeof to)
            return NO_DEST;
        strcat(to, name);
    }
    return copy_file(from, to);
}

/* Makes the device folder, and any folder above it that is missing. */
int CeMakeDirectory(const char *path)
{
    char dir[4096];
    if (!device_path(path, dir, sizeof dir, 1))
        return 0;
    return is_dir(dir) || mkdir(dir, 0777) == 0;
}

int CeDirectoryExists(const char *path)
{
    char dir[4096];
    return device_path(path, dir, sizeof dir, 0) && is_dir(dir);
}
