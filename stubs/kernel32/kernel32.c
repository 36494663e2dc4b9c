/* Stand-in for kernel32.dll's GetVolumeInformation, which the access and registration dialogs
 * call to read the volume serial number of the first fixed drive. Mono loads this file as
 * libkernel32.so. It reads the serial (the filesystem id) of the filesystem holding the path it
 * is given, less the ":\" that the callers put after the drive's root. */
#include <string.h>
#include <sys/statvfs.h>

long long GetVolumeInformation(const char *path, char *volume, int volume_size, int *serial,
                               int *max_component, int *flags, char *fs_name, int fs_name_size)
{
    char root[4096];
    struct statvfs info;
    size_t n = strlen(path);
    if (n >= sizeof root) return 0;
    strcpy(root, path);
    if (n >= 2 && strcmp(root + n - 2, ":\\") == 0) root[n - 2] = 0;
    if (statvfs(root[0] ? root : "/", &info) != 0) return 0;
    *serial = (int)info.f_fsid;
    *max_component = (int)info.f_namemax;
    *flags = 0;
    if (volume_size > 0) volume[0] = 0;
    if (fs_name_size > 0) fs_name[0] = 0;
    return 1;
}
