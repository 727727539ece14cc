/* Stand-in for WINMM.DLL's sndPlaySound, which drives the Windows sound device and can't be had
 * off Windows. Built as libWINMM.DLL.so beside the program's exe so that Mono finds it. It plays
 * nothing: it reports each call on standard error, or appends it to the file that
 * WNP_SOUND_LOG names, as "loop <file>", "play <file>" or "stop". */
#include <stdio.h>
#include <stdlib.h>

#define SND_LOOP 8

int sndPlaySound(const char *name, int options)
{
    const char *path = getenv("WNP_SOUND_LOG");
    FILE *log = path && *path ? fopen(path, "a") : stderr;
    if (log == NULL)
        return 0;
    if (name == NULL)
        fprintf(log, "stop\n");
    else
        fprintf(log, "%s %s\n", (options & SND_LOOP) ? "loop" : "play", name);
    if (log != stderr)
        fclose(log);
    else
        fflush(log);
    return 1;
}
