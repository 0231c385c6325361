/* Stand-in for the Windows sound library winmm.dll: PlaySound checks that the
   named file is a RIFF/WAVE file and says so on stderr; it plays nothing.
   Built as libwinmm.so. */
#include <stdio.h>
#include <string.h>

int PlaySound(const char *pszSound, void *hmod, unsigned int fdwSound)
{
    char head[12];
    FILE *f = pszSound ? fopen(pszSound, "rb") : NULL;
    int wave;

    if (f == NULL)
        return 0;
    wave = fread(head, 1, 12, f) == 12 && memcmp(head, "RIFF", 4) == 0
           && memcmp(head + 8, "WAVE", 4) == 0;
    fclose(f);
    if (wave)
        fprintf(stderr, "winmm stand-in: playing %s\n", pszSound);
    return wave;
}
