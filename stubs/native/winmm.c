/* Stand-in for winmm.dll PlaySound (a sound device), which PELDEVIO.NET's clsSound calls with an in-memory WAV
   image (SND_MEMORY) on fills, alerts and stop-limits. There is no sound device here: it notes the
   sound on standard error instead of playing it, and like PlaySound it returns 0 when the image is
   not a WAV (the program creates empty .wav files when none are there). Built by build.sh into
   out/libwinmm.so and mapped with a <dllmap>. */
#include <stdio.h>

#define SND_ASYNC 0x1
#define SND_MEMORY 0x4

int PlaySound(const unsigned char *sound, void *hmod, unsigned int flags)
{
    (void)hmod;
    if (!(flags & SND_MEMORY) || sound[0] != 'R' || sound[1] != 'I' || sound[2] != 'F' || sound[3] != 'F') {
        fprintf(stderr, "PlaySound: no WAV image in memory, nothing played\n");
        return 0;
    }
    unsigned long size = sound[4] | sound[5] << 8 | sound[6] << 16 | (unsigned long)sound[7] << 24;
    fprintf(stderr, "PlaySound: %lu-byte WAV from memory%s\n", size + 8, flags & SND_ASYNC ? ", async" : "");
    return 1;
}
