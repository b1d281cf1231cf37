/*
 * Stand-in for the Windows shell's icon calls, for running Cleanse under Mono.
 *
 * Mono has no shell32.dll or user32: it loads this library as libshell32.so and as
 * libuser32.so for the program's DllImports. Under Mono an icon handle is a libgdiplus
 * bitmap, which Icon.FromHandle clones, so each icon asked for is a new blank bitmap of
 * the asked size. The icons inside files are not read: every file gets the same blank icon.
 */
#include <stddef.h>

typedef void GpBitmap;
int GdipCreateBitmapFromScan0(int width, int height, int stride, int format, unsigned char *scan0, GpBitmap **bitmap);
int GdipDisposeImage(GpBitmap *image);

#define PIXEL_FORMAT_32BPP_ARGB 0x0026200A
#define SHGFI_ICON 0x100
#define SHGFI_SMALLICON 0x1

typedef struct {
    void *hIcon;
    int iIcon;
    int dwAttributes;
    char szDisplayName[260];
    char szTypeName[80];
} SHFILEINFO;

static void *blank_icon(int size)
{
    GpBitmap *bitmap = NULL;
    if (GdipCreateBitmapFromScan0(size, size, 0, PIXEL_FORMAT_32BPP_ARGB, NULL, &bitmap) != 0)
        return NULL;
    return bitmap;
}

/* The file's large icon (32 pixels). */
void *ExtractIcon(void *hInst, const char *file, int index)
{
    return blank_icon(32);
}

/* Fills hIcon when SHGFI_ICON is asked, small (16 pixels) with SHGFI_SMALLICON, else large. */
size_t SHGetFileInfo(const char *path, int attributes, SHFILEINFO *info, int size, int flags)
{
    if (!(flags & SHGFI_ICON))
        return 0;
    info->hIcon = blank_icon(flags & SHGFI_SMALLICON ? 16 : 32);
    return info->hIcon != NULL;
}

int DestroyIcon(void *icon)
{
    return icon != NULL && GdipDisposeImage(icon) == 0;
}
