/* Stand-in for the Windows DLL kernel32, which Mono cannot load here: only GetTempPathA, the one
   call GetTempPath.vb declares. It copies the temp folder (TMPDIR, else /tmp) with a trailing
   slash into the caller's buffer and returns its length, or the size needed when it does not fit.
   Built as libkernel32.so beside the executables, where Mono finds it for Lib "kernel32". */
#include <stdlib.h>
#include <string.h>

unsigned int GetTempPathA(unsigned int length, char *buffer)
{
    const char *dir = getenv("TMPDIR");
    if (dir == NULL || *dir == '\0')
        dir = "/tmp";
    size_t n = strlen(dir);
    int slash = dir[n - 1] != '/';
    if (n + slash + 1 > length)
        return (unsigned int)(n + slash + 1);
    memcpy(buffer, dir, n);
    if (slash)
        buffer[n++] = '/';
    buffer[n] = '\0';
    return (unsigned int)n;
}
