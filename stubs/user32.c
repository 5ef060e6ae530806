/*
 * Stand-in for the part of Windows' user32.dll that AccuWallpaper calls: there is no Windows
 * desktop here. Built into libuser32.so beside AccuWallpaper.exe, where Mono loads it for
 * 'Declare ... Lib "user32"'. Setting the wallpaper prints the picture's path and appends it
 * as a line to wallpaper.txt beside the exe.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <libgen.h>
#include <stdio.h>
#include <string.h>

#define SPI_SETDESKWALLPAPER 20

int SystemParametersInfoA(int uAction, int uParam, const char *lpvParam, int fuWinIni)
{
    Dl_info info;
    char dir[4096], record[4200];
    FILE *file;

    if (uAction != SPI_SETDESKWALLPAPER)
        return 0;
    printf("Wallpaper: %s\n", lpvParam ? lpvParam : "");
    fflush(stdout);
    if (!dladdr((void *)SystemParametersInfoA, &info))
        return 0;
    strncpy(dir, info.dli_fname, sizeof dir - 1);
    dir[sizeof dir - 1] = '\0';
    snprintf(record, sizeof record, "%s/wallpaper.txt", dirname(dir));
    file = fopen(record, "a");
    if (!file)
        return 0;
    fprintf(file, "%s\n", lpvParam ? lpvParam : "");
    fclose(file);
    return 1;
}
