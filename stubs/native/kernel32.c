/*
 * Stand-in for kernel32.dll's GetShortPathName and GetLongPathName, which
 * RTMPdownloader.vb and FFConverter.vb declare with `Declare Auto ... Lib "kernel32.dll"`.
 * Windows DLLs are not to be had here; Mono maps "kernel32.dll" to libkernel32.so on
 * LD_LIBRARY_PATH. On a file system without short (8.3) names both functions do what
 * Win32 does there: the path comes back unchanged.
 *
 * Win32 behaviour kept:
 *  - the path must exist, else 0 is returned (errno from stat, which Mono reports as the
 *    last error since Declare sets SetLastError);
 *  - buffer large enough: the path is copied with its terminator and the length without
 *    the terminator is returned;
 *  - buffer too small (or NULL): the buffer is left alone and the size needed, terminator
 *    included, is returned.
 *
 * Mono on Linux marshals CharSet.Auto strings (String and StringBuilder) as UTF-8 and
 * binds the plain name, so lengths are in bytes, as for the Win32 "A" functions. The
 * "A" names are exported too, identical.
 */
#include <errno.h>
#include <string.h>
#include <sys/stat.h>

static int copy_existing_path(const char *in, char *out, int size)
{
    struct stat st;
    size_t len;

    if (in == NULL) {
        errno = EINVAL;
        return 0;
    }
    if (stat(in, &st) != 0)
        return 0;
    len = strlen(in);
    if (out == NULL || size < 0 || (size_t)size < len + 1)
        return (int)(len + 1);
    memmove(out, in, len + 1);
    return (int)len;
}

int GetShortPathName(const char *longPath, char *shortPath, int bufferLength)
{
    return copy_existing_path(longPath, shortPath, bufferLength);
}

int GetLongPathName(const char *shortPath, char *longPath, int bufferLength)
{
    return copy_existing_path(shortPath, longPath, bufferLength);
}

int GetShortPathNameA(const char *longPath, char *shortPath, int bufferLength)
{
    return copy_existing_path(longPath, shortPath, bufferLength);
}

int GetLongPathNameA(const char *shortPath, char *longPath, int bufferLength)
{
    return copy_existing_path(shortPath, longPath, bufferLength);
}
