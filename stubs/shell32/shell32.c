/* Stand-in for Windows' shell32.dll, which Mono can't load: SHGetFileInfo as FindBigFiles
 * declares it. It hands back a blank 16x16 icon; on Mono an icon handle is a libgdiplus image. */
#include <stddef.h>

typedef struct { void *hIcon; } SHFILEINFO;

extern int GdipCreateBitmapFromScan0(int width, int height, int stride, int format,
                                     unsigned char *scan0, void **bitmap);

#define PixelFormat32bppARGB 0x26200A

void *SHGetFileInfo(const void *path, int attributes, SHFILEINFO *info, int size, int flags)
{
    if (GdipCreateBitmapFromScan0(16, 16, 0, PixelFormat32bppARGB, NULL, &info->hIcon) != 0)
        return NULL;
    return (void *)1;
}
