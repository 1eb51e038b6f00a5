/* Stand-in for the Beep function of Windows' KERNEL32.DLL, which the speaker answers on Windows.
   Mono maps the program's "KERNEL32.DLL" to this library (dllmap in Pasoreji5.exe.config).
   It tells the pitch and the length on standard error, waits that length and returns nonzero. */
#include <stdio.h>
#include <unistd.h>

int Beep(int frequency, int duration)
{
    fprintf(stderr, "Beep %d Hz %d ms\n", frequency, duration);
    usleep(duration * 1000);
    return 1;
}
