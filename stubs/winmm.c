/* Stand-in for winmm.dll's sndPlaySoundA on Linux, which has no winmm.dll and no sound device
 * here. It plays nothing: it maps the Windows path to this machine's, checks that the file
 * exists, writes one line naming it to stderr, and returns what the real call returns: TRUE
 * when the sound file is found (or a NULL name stops the sound), FALSE when it is not. */
#include <stdio.h>
#include <string.h>
#include <unistd.h>

int sndPlaySoundA(const char *name, unsigned int flags)
{
    char path[4096];
    size_t i;

    if (name == NULL) {
        fprintf(stderr, "sndPlaySoundA: stop\n");
        return 1;
    }
    for (i = 0; name[i] != '\0' && i < sizeof(path) - 1; i++)
        path[i] = name[i] == '\\' ? '/' : name[i];
    path[i] = '\0';
    if (access(path, R_OK) != 0) {
        fprintf(stderr, "sndPlaySoundA: %s (not found, flags %u)\n", path, flags);
        return 0;
    }
    fprintf(stderr, "sndPlaySoundA: %s (flags %u)\n", path, flags);
    return 1;
}
