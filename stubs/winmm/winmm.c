/* Stand-in for winmm.dll's mciSendString (Windows MCI) under Mono, reached by the dllmap that stubs/mono-serial.sh adds.
   Knows the waveaudio commands Form_Gsm sends (open new ... alias A, set A ..., record, stop, save A FILE, close).
   With no microphone, a recording is silence of the recorded length, saved as a PCM WAV file.
   Build: mkdir -p stubs/winmm/bin && cc -shared -fPIC -o stubs/winmm/bin/libwinmm-standin.so stubs/winmm/winmm.c */
#include <stdio.h>
#include <string.h>
#include <time.h>

#define MCIERR_UNRECOGNIZED_KEYWORD 259
#define MCIERR_UNRECOGNIZED_COMMAND 261
#define MCIERR_INVALID_DEVICE_NAME 263
#define MCIERR_FILE_NOT_SAVED 286
#define MCIERR_DUPLICATE_ALIAS 289

static char alias[64];
static int bits = 8, channels = 1, rate = 11025, bytespersec = 11025;
static double inizio, durata; /* seconds */

static double adesso(void)
{
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC, &t);
    return t.tv_sec + t.tv_nsec / 1e9;
}

static void scrivi(FILE *f, unsigned v, int n)
{
    for (; n > 0; n--, v >>= 8) fputc(v & 255, f);
}

int mciSendString(const char *command, char *buffer, int size, void *callback)
{
    char verbo[16], nome[64], resto[512] = "", *p;
    if (sscanf(command, "%15s %63s %511[^\n]", verbo, nome, resto) < 2) return MCIERR_UNRECOGNIZED_COMMAND;
    if (!strcmp(verbo, "open")) {
        if (*alias) return MCIERR_DUPLICATE_ALIAS;
        p = strstr(resto, "alias ");
        if (strcmp(nome, "new") || !p || sscanf(p + 6, "%63s", alias) != 1) return MCIERR_UNRECOGNIZED_KEYWORD;
        bits = 8, channels = 1, rate = bytespersec = 11025, durata = 0;
        return 0;
    }
    if (!*alias || strcmp(nome, alias)) return MCIERR_INVALID_DEVICE_NAME;
    if (!strcmp(verbo, "set")) {
        if (sscanf(resto, "bitspersample %d", &bits) == 1 || sscanf(resto, "channels %d", &channels) == 1 ||
            sscanf(resto, "samplespersec %d", &rate) == 1 || sscanf(resto, "bytespersec %d", &bytespersec) == 1 ||
            !strcmp(resto, "time format ms")) return 0;
        return MCIERR_UNRECOGNIZED_KEYWORD;
    }
    if (!strcmp(verbo, "record")) inizio = adesso();
    else if (!strcmp(verbo, "stop")) { if (inizio) durata += adesso() - inizio; inizio = 0; }
    else if (!strcmp(verbo, "close")) *alias = 0, inizio = 0;
    else if (!strcmp(verbo, "save")) {
        /* A Windows path: C:\a\b.wav is written where Mono's MONO_IOMAP puts it, ./C:/a/b.wav */
        int blocco = channels * bits / 8;
        unsigned dati = (unsigned)(durata * rate) * blocco;
        FILE *f;
        for (p = resto; *p; p++) if (*p == '\\') *p = '/';
        if (!(f = fopen(resto, "wb"))) return MCIERR_FILE_NOT_SAVED;
        fputs("RIFF", f), scrivi(f, 36 + dati, 4), fputs("WAVEfmt ", f), scrivi(f, 16, 4), scrivi(f, 1, 2);
        scrivi(f, channels, 2), scrivi(f, rate, 4), scrivi(f, bytespersec, 4), scrivi(f, blocco, 2), scrivi(f, bits, 2);
        fputs("data", f), scrivi(f, dati, 4);
        for (; dati > 0; dati--) fputc(bits == 8 ? 128 : 0, f);
        return fclose(f) ? MCIERR_FILE_NOT_SAVED : 0;
    }
    else return MCIERR_UNRECOGNIZED_COMMAND;
    return 0;
}
