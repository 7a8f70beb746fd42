/* Stand-in for the Windows DLLs that the programs' Declare lines call: winmm.dll (timeGetTime,
 * mciSendStringA) and user32 (GetSystemMetrics). Mono finds this library through the dllmap lines
 * in each exe's .config. MCI keeps its aliases and their state but outputs no sound: "playing"
 * lasts as long as the WAV's header says, a recording is silence whose length is the time between
 * record and stop, and save writes it as a real WAV file. Each MCI command is appended to the file
 * named by $MCI_LOG when that is set.
 * Build: gcc -shared -fPIC -O2 -o libwinapi.so winapi.c -lX11 */
#define _GNU_SOURCE
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <time.h>
#include <unistd.h>
#include <X11/Xlib.h>

long long timeGetTime(void)
{
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC, &t);
    return (long long)t.tv_sec * 1000 + t.tv_nsec / 1000000;
}

/* SM_CXSCREEN (0) and SM_CYSCREEN (1): the size of the X display's default screen. */
int GetSystemMetrics(int index)
{
    Display *d;
    int v = 0;
    if ((index != 0 && index != 1) || !(d = XOpenDisplay(NULL))) return 0;
    v = index == 0 ? DisplayWidth(d, DefaultScreen(d)) : DisplayHeight(d, DefaultScreen(d));
    XCloseDisplay(d);
    return v;
}

#define MCIERR_INVALID_DEVICE_NAME 263
#define MCIERR_UNRECOGNIZED_COMMAND 261
#define MCIERR_FILE_NOT_FOUND 275
#define MCIERR_DUPLICATE_ALIAS 289
#define MCIERR_FILE_NOT_SAVED 286
#define MCIERR_OUT_OF_MEMORY 264

struct dev {
    char alias[64], path[1024];
    int used, recording, volume, rate, bits, channels;
    long long played;      /* timeGetTime at play, 0 when stopped */
    long long length;      /* playing time of the file in ms */
    long long recstart, recorded;
};
static struct dev devs[16];

/* A Windows-style path with backslashes is turned into a Linux one when it does not exist as given. */
static void fixpath(char *p)
{
    if (access(p, F_OK) == 0) return;
    for (; *p; p++) if (*p == '\\') *p = '/';
}

/* Copies the next word, or the next "quoted text", of *s into out and moves *s past it. */
static int word(const char **s, char *out, size_t n)
{
    const char *p = *s, *e;
    size_t k;
    while (*p == ' ') p++;
    if (!*p) return 0;
    if (*p == '"') { p++; e = strchr(p, '"'); if (!e) e = p + strlen(p); }
    else e = p + strcspn(p, " ");
    k = (size_t)(e - p) < n - 1 ? (size_t)(e - p) : n - 1;
    memcpy(out, p, k); out[k] = 0;
    *s = *e == '"' ? e + 1 : e;
    return 1;
}

static struct dev *find(const char *name)
{
    int i;
    for (i = 0; i < 16; i++)
        if (devs[i].used && (!strcasecmp(devs[i].alias, name) || !strcmp(devs[i].path, name))) return &devs[i];
    return NULL;
}

/* Playing time in ms from the "fmt " and "data" chunks of a WAV file; 0 when it is not one. */
static long long wavlength(const char *path)
{
    unsigned char h[8];
    unsigned int size, byterate = 0;
    long long ms = 0;
    FILE *f = fopen(path, "rb");
    if (!f) return 0;
    if (fread(h, 1, 4, f) == 4 && !memcmp(h, "RIFF", 4) && fseek(f, 12, SEEK_SET) == 0)
        while (fread(h, 1, 8, f) == 8) {
            size = h[4] | h[5] << 8 | h[6] << 16 | (unsigned)h[7] << 24;
            if (!memcmp(h, "fmt ", 4)) {
                unsigned char fmt[12];
                if (fread(fmt, 1, 12, f) != 12) break;
                byterate = fmt[8] | fmt[9] << 8 | fmt[10] << 16 | (unsigned)fmt[11] << 24;
                fseek(f, (long)size - 12 + (size & 1), SEEK_CUR);
            } else if (!memcmp(h, "data", 4)) {
                if (byterate) ms = (long long)size * 1000 / byterate;
                break;
            } else fseek(f, (long)size + (size & 1), SEEK_CUR);
        }
    fclose(f);
    return ms;
}

static void put32(FILE *f, unsigned int v) { fputc(v & 255, f); fputc(v >> 8 & 255, f); fputc(v >> 16 & 255, f); fputc(v >> 24, f); }
static void put16(FILE *f, unsigned int v) { fputc(v & 255, f); fputc(v >> 8 & 255, f); }

/* Writes the recorded time as silence in the format that "set" chose. */
static int savewav(struct dev *d, char *path)
{
    unsigned int align = d->channels * d->bits / 8;
    unsigned int data = (unsigned int)(d->recorded * d->rate / 1000) * align, i;
    FILE *f;
    fixpath(path);
    if (!(f = fopen(path, "wb"))) return MCIERR_FILE_NOT_SAVED;
    fwrite("RIFF", 1, 4, f); put32(f, 36 + data); fwrite("WAVEfmt ", 1, 8, f);
    put32(f, 16); put16(f, 1); put16(f, d->channels); put32(f, d->rate);
    put32(f, d->rate * align); put16(f, align); put16(f, d->bits);
    fwrite("data", 1, 4, f); put32(f, data);
    for (i = 0; i < data; i++) fputc(d->bits == 8 ? 128 : 0, f);
    fclose(f);
    return 0;
}

static void answer(char *ret, unsigned int len, const char *text)
{
    if (ret && len) { strncpy(ret, text, len - 1); ret[len - 1] = 0; }
}

int mciSendStringA(const char *cmd, char *ret, unsigned int retlen, int callback)
{
    char verb[32], name[1024], w[1024], num[32];
    const char *s = cmd;
    struct dev *d;
    const char *log = getenv("MCI_LOG");
    int i;
    (void)callback;
    if (log) { FILE *f = fopen(log, "a"); if (f) { fprintf(f, "%s\n", cmd); fclose(f); } }
    if (!word(&s, verb, sizeof verb) || !word(&s, name, sizeof name)) return MCIERR_UNRECOGNIZED_COMMAND;

    if (!strcasecmp(verb, "open")) {
        /* "open FILE alias A [type T]" or "open new type waveaudio alias A"; as in MCI, a FILE
         * with spaces must be quoted, else its first word is taken for it */
        const char *a = s;
        if (!(a = strcasestr(a, "alias ")) || (a += 6, !word(&a, w, sizeof w))) return MCIERR_UNRECOGNIZED_COMMAND;
        if (find(w)) return MCIERR_DUPLICATE_ALIAS;
        for (i = 0; i < 16 && devs[i].used; i++) ;
        if (i == 16) return MCIERR_OUT_OF_MEMORY;
        d = &devs[i];
        memset(d, 0, sizeof *d);
        if (strcasecmp(name, "new")) {
            fixpath(name);
            if (access(name, R_OK)) return MCIERR_FILE_NOT_FOUND;
            snprintf(d->path, sizeof d->path, "%s", name);
            d->length = wavlength(name);
        }
        snprintf(d->alias, sizeof d->alias, "%.63s", w);
        d->used = 1; d->volume = 1000; d->rate = 11025; d->bits = 8; d->channels = 1;
        return 0;
    }
    if (!(d = find(name))) return MCIERR_INVALID_DEVICE_NAME;
    if (!strcasecmp(verb, "close")) { d->used = 0; return 0; }
    if (!strcasecmp(verb, "play")) { d->played = timeGetTime(); return 0; }
    if (!strcasecmp(verb, "record")) { d->recording = 1; d->recstart = timeGetTime(); return 0; }
    if (!strcasecmp(verb, "stop")) {
        if (d->recording) d->recorded += timeGetTime() - d->recstart;
        d->recording = 0; d->played = 0;
        return 0;
    }
    if (!strcasecmp(verb, "save")) return word(&s, w, sizeof w) ? savewav(d, w) : MCIERR_UNRECOGNIZED_COMMAND;
    if (!strcasecmp(verb, "set") || !strcasecmp(verb, "setaudio")) {
        /* "set A ... channels N samplespersec N bitspersample N ..." and "setaudio A volume to N":
         * each number goes to the keyword before it */
        char key[32] = "";
        while (word(&s, w, sizeof w))
            if (isdigit((unsigned char)*w)) {
                if (!strcasecmp(key, "volume")) d->volume = atoi(w);
                else if (!strcasecmp(key, "samplespersec")) d->rate = atoi(w);
                else if (!strcasecmp(key, "bitspersample")) d->bits = atoi(w);
                else if (!strcasecmp(key, "channels")) d->channels = atoi(w);
            } else if (strcasecmp(w, "to")) snprintf(key, sizeof key, "%.31s", w);
        return 0;
    }
    if (!strcasecmp(verb, "status") && word(&s, w, sizeof w)) {
        if (!strcasecmp(w, "volume")) { snprintf(num, sizeof num, "%d", d->volume); answer(ret, retlen, num); }
        else if (!strcasecmp(w, "mode"))
            answer(ret, retlen, d->recording ? "recording" :
                   d->played && timeGetTime() - d->played < d->length ? "playing" : "stopped");
        else return MCIERR_UNRECOGNIZED_COMMAND;
        return 0;
    }
    return MCIERR_UNRECOGNIZED_COMMAND;
}
