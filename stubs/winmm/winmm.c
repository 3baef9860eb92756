/* Stand-in for the Windows sound API (winmm.dll), which Mono can't load here. Mono finds this
   library as libwinmm.so beside the program. There is no sound device, so PlaySound reports on
   stderr the file it was asked to play and whether it exists, and returns 1 when it does, else 0. */
#include <stdio.h>
#include <unistd.h>

int PlaySound(const char *name, int hmod, int flags)
{
    char path[4096];
    char *p;
    int found;

    snprintf(path, sizeof path, "%s", name ? name : "");
    /* The program names its files with Windows paths. */
    for (p = path; *p; p++)
        if (*p == '\\')
            *p = '/';
    found = access(path, R_OK) == 0;
    fprintf(stderr, "PlaySound: %s (%s)\n", path, found ? "found" : "not found");
    return found;
}
