/* Stands in for shell32.dll (Windows): SHGetFileInfo and SHChangeNotify as the program declares
   them. SHGetFileInfo hands back a new blank placeholder icon, 16x16 for SHGFI_SMALLICON, else
   32x32, which the caller destroys with DestroyIcon (user32stub.c). On Mono an HICON is a
   libgdiplus bitmap, so the icon is made with libgdiplus and Icon.FromHandle reads it.
   SHChangeNotify has no shell to tell, and does nothing. */
#include <dlfcn.h>
#include <stdint.h>
#include <stddef.h>

#define SHGFI_ICON 0x100
#define SHGFI_SMALLICON 0x1
#define PixelFormat32bppARGB 0x26200A

/* The head that both of the program's SHFILEINFO layouts share; the name fields are left alone. */
typedef struct { void *hIcon; int iIcon; unsigned int dwAttributes; } SHFILEINFO;

static void *blank_icon(int small)
{
    static void *gdip;
    static int started;
    int (*startup)(uintptr_t *, const void *, void *), (*create)(int, int, int, int, void *, void **);
    int (*to_icon)(void *, void **), (*dispose)(void *);
    struct { unsigned int version; void *callback; int no_thread, no_codecs; } input = { 1, NULL, 0, 0 };
    uintptr_t token;
    void *bitmap, *icon;
    int size = small ? 16 : 32;
    if (!gdip && !(gdip = dlopen("libgdiplus.so.0", RTLD_LAZY)) && !(gdip = dlopen("libgdiplus.so", RTLD_LAZY))) return NULL;
    startup = dlsym(gdip, "GdiplusStartup");
    create = dlsym(gdip, "GdipCreateBitmapFromScan0");
    to_icon = dlsym(gdip, "GdipCreateHICONFromBitmap");
    dispose = dlsym(gdip, "GdipDisposeImage");
    if (!startup || !create || !to_icon || !dispose || (!started && startup(&token, &input, NULL))) return NULL;
    started = 1;
    if (create(size, size, 0, PixelFormat32bppARGB, NULL, &bitmap)) return NULL;
    if (to_icon(bitmap, &icon)) icon = NULL;
    dispose(bitmap);
    return icon;
}

intptr_t SHGetFileInfo(const char *path, unsigned int attributes, SHFILEINFO *info, unsigned int size, unsigned int flags)
{
    if (!info || !(flags & SHGFI_ICON) || !(info->hIcon = blank_icon(flags & SHGFI_SMALLICON))) return 0;
    info->iIcon = 0;
    return 1;
}

void SHChangeNotify(int event_id, int flags, int item1, int item2)
{
}
