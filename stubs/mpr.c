/*
 * Stand-in for Windows' mpr.dll, built as libmpr.so for TelvoLix under Mono.
 * It is not the Windows library: it serves only this machine's own folders.
 * A remote name \\host\path whose host is localhost, 127.0.0.1 or this
 * machine's name stands for the folder /path here. Mapping drive "S:" makes
 * an entry named "S:\" in the working folder that links to that folder, which
 * is where the program's Directory.Exists("S:\") looks under Mono.
 */
#include <stdio.h>
#include <string.h>
#include <strings.h>
#include <sys/stat.h>
#include <unistd.h>

#define ERROR_BAD_NETPATH 53
#define ERROR_BAD_NET_NAME 67
#define ERROR_ALREADY_ASSIGNED 85
#define ERROR_NOT_CONNECTED 2250

typedef struct {
    int dwScope;
    int dwType;
    int dwDisplayType;
    int dwUsage;
    char *lpLocalName;
    char *lpRemoteName;
    char *lpComment;
    char *lpProvider;
} NETRESOURCEA;

/* The entry for a drive name such as "S:" is "S:\" in the working folder. */
static void entry_name(const char *name, char *entry, size_t size)
{
    snprintf(entry, size, "%s\\", name);
}

static int is_this_machine(const char *host, size_t length)
{
    char own[256] = "";
    gethostname(own, sizeof own - 1);
    return (length == 9 && strncasecmp(host, "localhost", 9) == 0)
        || (length == 9 && strncmp(host, "127.0.0.1", 9) == 0)
        || (length == strlen(own) && strncasecmp(host, own, length) == 0);
}

int WNetAddConnection2A(NETRESOURCEA *resource, const char *password, const char *user, int flags)
{
    const char *remote = resource->lpRemoteName;
    char folder[4096], entry[260];
    struct stat st;
    const char *host, *slash;
    size_t i;

    (void)password; (void)user; (void)flags;
    if (remote == NULL || strncmp(remote, "\\\\", 2) != 0)
        return ERROR_BAD_NETPATH;
    host = remote + 2;
    slash = strchr(host, '\\');
    if (slash == NULL || !is_this_machine(host, (size_t)(slash - host)))
        return ERROR_BAD_NETPATH;

    snprintf(folder, sizeof folder, "%s", slash);
    for (i = 0; folder[i] != '\0'; i++)
        if (folder[i] == '\\')
            folder[i] = '/';
    if (stat(folder, &st) != 0 || !S_ISDIR(st.st_mode))
        return ERROR_BAD_NET_NAME;

    entry_name(resource->lpLocalName, entry, sizeof entry);
    if (lstat(entry, &st) == 0)
        return ERROR_ALREADY_ASSIGNED;
    return symlink(folder, entry) == 0 ? 0 : ERROR_BAD_NET_NAME;
}

int WNetCancelConnection2A(const char *name, int flags, int force)
{
    char entry[260];
    struct stat st;

    (void)flags; (void)force;
    entry_name(name, entry, sizeof entry);
    if (lstat(entry, &st) != 0 || !S_ISLNK(st.st_mode))
        return ERROR_NOT_CONNECTED;
    return unlink(entry) == 0 ? 0 : ERROR_NOT_CONNECTED;
}
