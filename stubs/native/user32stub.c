/* Stands in for user32.dll (Windows): DestroyIcon as the program declares it. On Mono an HICON is a
   libgdiplus image (see shell32stub.c, and Bitmap.GetHicon), so destroying the icon disposes it. */
#include <dlfcn.h>

int DestroyIcon(void *icon)
{
    static int (*dispose)(void *);
    void *gdip;
    if (!dispose && ((gdip = dlopen("libgdiplus.so.0", RTLD_LAZY)) || (gdip = dlopen("libgdiplus.so", RTLD_LAZY))))
        dispose = dlsym(gdip, "GdipDisposeImage");
    return icon && dispose && !dispose(icon);
}
