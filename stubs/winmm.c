/* Stand-in for Windows' winmm.dll (the sound card and the CD drive), which Mono on Linux does
   not have. It holds only the two calls that the programs declare: each writes one line to
   standard error naming the call and its text, and answers success. Mono finds it as
   "winmm.dll" when it is built to libwinmm.so on LD_LIBRARY_PATH. */
#include <stdio.h>

/* Plays a .wav file; TRUE means it played. */
int sndPlaySoundA(const char *sound, int flags)
{
    fprintf(stderr, "sndPlaySound %s\n", sound);
    return 1;
}

/* Sends a command string to a media device; 0 means the device took it. */
int mciSendStringA(const char *command, char *answer, int answerLength, int window)
{
    fprintf(stderr, "mciSendString %s\n", command);
    return 0;
}
