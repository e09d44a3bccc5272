/* Stand-in for the Windows DLLs user32 and kernel32, which Mono on Linux doesn't have: the entry points
   the programs declare. Built with cc into libuser32.so and libkernel32.so beside the programs (see
   Stubs.csproj and Directory.Build.targets). Window dragging has no part here, so ReleaseCapture and
   SendMessage do nothing; there are no short 8.3 names, so GetLongPathName copies the path. */
#include <stdint.h>
#include <string.h>

int ReleaseCapture(void) { return 1; }

intptr_t SendMessage(void *window, unsigned int message, uintptr_t wParam, intptr_t lParam) { return 0; }
intptr_t SendMessageA(void *window, unsigned int message, uintptr_t wParam, intptr_t lParam) { return 0; }

/* Mono hands the strings over as UTF-8. The result counts characters without the terminating null; when
   the buffer is too small nothing is copied and the result is the size needed, null included. */
unsigned int GetLongPathName(const char *path, char *longPath, unsigned int longPathLength)
{
    size_t bytes = strlen(path);
    unsigned int chars = 0;
    for (size_t i = 0; i < bytes; i++)
        if (((unsigned char)path[i] & 0xC0) != 0x80) chars++;
    if (bytes + 1 > longPathLength) return chars + 1;
    memcpy(longPath, path, bytes + 1);
    return chars;
}
unsigned int GetLongPathNameA(const char *path, char *longPath, unsigned int longPathLength)
{
    return GetLongPathName(path, longPath, longPathLength);
}
