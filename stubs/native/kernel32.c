/* Stand-in for kernel32's GetVersionExA, which Mono loads here as libkernel32.so: reports the NT
   platform (2) with the running kernel's major and minor version numbers. */
#include <stdio.h>
#include <sys/utsname.h>

typedef struct {
    int dwOSVersionInfoSize;
    int dwMajorVersion;
    int dwMinorVersion;
    int dwBuildNumber;
    int dwPlatformId;
    char szCSDVersion[128];
} OSVERSIONINFO;

short GetVersionExA(OSVERSIONINFO *info)
{
    struct utsname name;
    info->dwMajorVersion = 0;
    info->dwMinorVersion = 0;
    info->dwBuildNumber = 0;
    if (uname(&name) == 0)
        sscanf(name.release, "%d.%d", &info->dwMajorVersion, &info->dwMinorVersion);
    info->dwPlatformId = 2;
    info->szCSDVersion[0] = 0;
    return 1;
}
