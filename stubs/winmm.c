/* Stand-in for winmm.dll and the CD drive behind it: no Windows DLL and no drive are here.
   mciSendStringA records each MCI command it is sent, one line, in the file named by
   CDAUDIO_LOG (standard error when unset), and answers 0 (done). Built as libwinmm.so. */
#include <stdio.h>
#include <stdlib.h>

int mciSendStringA(const char *command, char *returnString, int returnLength, int callback)
{
    const char *path = getenv("CDAUDIO_LOG");
    FILE *log = path ? fopen(path, "a") : stderr;
    if (log) {
        fprintf(log, "%s\n", command);
        if (log != stderr)
            fclose(log);
    }
    return 0;
}
