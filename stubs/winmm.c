/* Stand-in for winmm.dll, the Windows sound device, which Mono cannot load: built on Linux as
   libwinmm.so beside App.exe. It plays nothing; PlaySound only checks that the sound file is
   there and names it on standard error. */
#include <stdio.h>

int PlaySound(const char *name, void *module, unsigned int flags)
{
    char path[4096];
    char *p;
    FILE *f;

    snprintf(path, sizeof path, "%s", name ? name : "");
    for (p = path; *p; p++)
        if (*p == '\\')
            *p = '/';
    f = fopen(path, "rb");
    fprintf(stderr, "PlaySound: %s%s\n", path, f ? "" : " (file missing)");
    if (!f)
        return 0;
    fclose(f);
    return 1;
}
