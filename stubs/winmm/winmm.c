/*
 * Stand-in for the Windows winmm.dll, built as libwinmm.so so that Mono finds it for
 * JudoTimer.Common's PlaySound declaration (Lib "winmm.dll"), which sounds the end-of-match
 * buzzer and the osaekomi waza-ari ping. There is no sound card to drive here: PlaySound checks
 * that the file named by pszSound can be opened and read as a RIFF WAVE file and reports success,
 * as winmm does when it has started playing it. A NULL name stops playback,
 * which needs nothing here. Mono passes the name as UTF-8; backslashes from Windows-style paths
 * are read as slashes.
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define SND_ALIAS 0x00010000
#define SND_FILENAME 0x00020000

static int read_wave(const char *name)
{
    char path[4096], head[12];
    size_t i, n = strlen(name);
    FILE *f;

    if (n >= sizeof(path))
        return 0;
    for (i = 0; i <= n; i++)
        path[i] = name[i] == '\\' ? '/' : name[i];
    f = fopen(path, "rb");
    if (f == NULL)
        return 0;
    n = fread(head, 1, sizeof(head), f);
    fclose(f);
    return n == sizeof(head) && memcmp(head, "RIFF", 4) == 0 && memcmp(head + 8, "WAVE", 4) == 0;
}

int PlaySound(const char *pszSound, void *hmod, unsigned int fdwSound)
{
    (void)hmod;
    if (pszSound == NULL)
        return 1;
    /* Without SND_ALIAS or SND_FILENAME winmm also takes a name that is no alias as a file. */
    if ((fdwSound & SND_ALIAS) && !(fdwSound & SND_FILENAME))
        return 0;
    return read_wave(pszSound);
}

int PlaySoundA(const char *pszSound, void *hmod, unsigned int fdwSound)
{
    return PlaySound(pszSound, hmod, fdwSound);
}
