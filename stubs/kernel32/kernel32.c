/*
 * Stand-in for the Windows library kernel32, for running Uninstall.exe under Mono: Mono loads
 * libkernel32.so from beside the exe in kernel32's place. It holds only the two calls that the
 * uninstaller declares, written for this machine.
 */
#include <locale.h>
#include <langinfo.h>
#include <stdlib.h>
#include <string.h>

/* Copies text into buf when it fits and returns its length; else returns the size it needs. */
static int copy_out(const char *text, char *buf, int size, int with_null)
{
    int len = (int)strlen(text);
    if (len + 1 > size) return len + 1;
    memcpy(buf, text, len + 1);
    return len + with_null;
}

/* The temp folder with its trailing separator; the length without the terminating null. */
int GetTempPathA(int nBufferLength, char *lpBuffer)
{
    char path[4096];
    const char *tmp = getenv("TMPDIR");
    if (tmp == NULL || *tmp == '\0') tmp = "/tmp";
    strncpy(path, tmp, sizeof(path) - 2);
    path[sizeof(path) - 2] = '\0';
    if (path[strlen(path) - 1] != '/') strcat(path, "/");
    return copy_out(path, lpBuffer, nBufferLength, 0);
}

/* Answers LOCALE_SENGLANGUAGE: the English name of the system locale's language, such as
   "Czech"; the count includes the terminating null. */
int GetLocaleInfoA(int Locale, int LCType, char *lpLCData, int cchData)
{
    const char *name = "";
    locale_t loc = newlocale(LC_ALL_MASK, "", (locale_t)0);
    (void)Locale;
    if (LCType == 0x1001 && loc != (locale_t)0) name = nl_langinfo_l(_NL_IDENTIFICATION_LANGUAGE, loc);
    int count = copy_out(name, lpLCData, cchData, 1);
    if (loc != (locale_t)0) freelocale(loc);
    return count;
}
