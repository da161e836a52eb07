/* Stand-in for the three Windows API functions that frmMain declares (kernel32's GetDriveTypeA,
 * user32's GetSystemMenu and AppendMenuA), so the program runs under Mono on Linux. Built as
 * libuser32.so: Mono finds user32 through LD_LIBRARY_PATH and kernel32's function only when this
 * library is loaded with LD_PRELOAD. Drive types come from this machine's mount table, in the
 * values of frmMain.DriveType; the system menu is not drawn, each item it gets goes to stderr. */
#include <mntent.h>
#include <stdint.h>
#include <stdio.h>
#include <string.h>

enum { NoRootDir = 1, Fixed = 3, CDROM = 5 };
enum { MF_SEPARATOR = 0x800 };

int GetDriveTypeA(const char *root)
{
    size_t n = strlen(root);
    int type = NoRootDir;
    FILE *mounts = setmntent("/proc/self/mounts", "r");
    struct mntent *m;

    while (n > 1 && (root[n - 1] == '/' || root[n - 1] == '\\'))
        n--;
    /* A later line for the same mount point stands over an earlier one. */
    while (mounts && (m = getmntent(mounts)))
        if (strlen(m->mnt_dir) == n && strncmp(m->mnt_dir, root, n) == 0)
            type = strncmp(m->mnt_fsname, "/dev/sr", 7) == 0 || strncmp(m->mnt_fsname, "/dev/cdrom", 10) == 0
                || strcmp(m->mnt_type, "iso9660") == 0 || strcmp(m->mnt_type, "udf") == 0 ? CDROM : Fixed;
    if (mounts)
        endmntent(mounts);
    return type;
}

/* The window's handle stands for its system menu. */
intptr_t GetSystemMenu(intptr_t hwnd, int revert)
{
    return hwnd;
}

int AppendMenuA(intptr_t menu, int flags, int id, const char *text)
{
    if (flags & MF_SEPARATOR)
        fprintf(stderr, "system menu %#lx: separator\n", (long)menu);
    else
        fprintf(stderr, "system menu %#lx: item %d \"%s\"\n", (long)menu, id, text);
    return 1;
}
