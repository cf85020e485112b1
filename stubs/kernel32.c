/* Stand-in for Windows' kernel32 GetVersionExA, for Mono on Linux (DllImport "kernel32" finds
 * libkernel32.so): the major and minor version come from the running kernel's release (uname). */
#include <stdlib.h>
#include <sys/utsname.h>

/* KB.OSVERSIONINFO */
typedef struct {
	int dwOSVersionInfoSize;
	int dwMajorVersion;
	int dwMinorVersion;
	int dwBuildNumber;
	int dwPlatformId;
	char szCSDVersion[128];
} OSVERSIONINFO;

int GetVersionExA(OSVERSIONINFO *info)
{
	struct utsname name;
	char *end;

	uname(&name);
	info->dwMajorVersion = strtol(name.release, &end, 10);
	info->dwMinorVersion = *end == '.' ? strtol(end + 1, NULL, 10) : 0;
	return 1;
}
