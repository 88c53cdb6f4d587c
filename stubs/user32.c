/* Stand-in for the Windows desktop's user32: there is no Windows desktop here.
   Only SystemParametersInfo, the one member SetWallpaper calls. For SPI_SETDESKWALLPAPER it
   writes the picture's path on a line of standard error and succeeds when that file exists;
   every other action fails. Built as stubs/libuser32.so, found by Mono on LD_LIBRARY_PATH. */
#include <stdio.h>
#include <unistd.h>

#define SPI_SETDESKWALLPAPER 20

int SystemParametersInfo(unsigned action, unsigned param, const char *path, unsigned flags)
{
    if (action != SPI_SETDESKWALLPAPER || path == NULL)
        return 0;
    fprintf(stderr, "%s\n", path);
    return access(path, F_OK) == 0;
}
