/* Stand-in for the Windows winmm.dll functions that SoundPlayer calls through Declare, built as
 * libwinmm.so for Mono (build.sh): a sound device with one card. mciSendStringA opens a file
 * under an alias and closes it, plays, pauses, resumes, stops and seeks it, and answers
 * "status ALIAS mode|length|position" (length in milliseconds from a WAV file's header); no
 * sound is made, the position follows the clock while playing. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <time.h>

#define MCIERR_INVALID_DEVICE_NAME 263
#define MCIERR_FILE_NOT_FOUND 275
#define MCIERR_UNRECOGNIZED_COMMAND 261
#define MCIERR_MISSING_PARAMETER 273
#define ALIASES 16

static struct { char alias[64]; long length, position; int mode; double since; } dev[ALIASES];
enum { STOPPED, PLAYING, PAUSED };

unsigned waveOutGetNumDevs(void) { return 1; }

static double now_ms(void)
{
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC, &t);
    return t.tv_sec * 1000.0 + t.tv_nsec / 1e6;
}

/* The length in milliseconds of a RIFF WAVE file: data size * 1000 / byte rate; -1 if none. */
static long wav_length(const char *path)
{
    char unix_path[1024], *p;
    FILE *f;
    snprintf(unix_path, sizeof unix_path, "%s", path);
    for (p = unix_path; *p; p++)
        if (*p == '\\') *p = '/';
    f = fopen(unix_path, "rb");
    unsigned char h[12], c[8];
    unsigned long rate = 0;
    long ms = -1;
    if (!f) return -1;
    if (fread(h, 1, 12, f) == 12 && !memcmp(h, "RIFF", 4) && !memcmp(h + 8, "WAVE", 4)) {
        while (fread(c, 1, 8, f) == 8) {
            unsigned long size = c[4] | c[5] << 8 | c[6] << 16 | (unsigned long)c[7] << 24;
            if (!memcmp(c, "fmt ", 4)) {
                unsigned char fmt[16];
                if (size < 16 || fread(fmt, 1, 16, f) != 16) break;
                rate = fmt[8] | fmt[9] << 8 | fmt[10] << 16 | (unsigned long)fmt[11] << 24;
                fseek(f, (long)(size - 16 + (size & 1)), SEEK_CUR);
            } else if (!memcmp(c, "data", 4)) {
                if (rate) ms = (long)(size * 1000.0 / rate);
                break;
            } else fseek(f, (long)(size + (size & 1)), SEEK_CUR);
        }
    }
    fclose(f);
    return ms;
}

static int find(const char *alias)
{
    int i;
    for (i = 0; i < ALIASES; i++)
        if (dev[i].alias[0] && strcasecmp(dev[i].alias, alias) == 0) return i;
    return -1;
}

static long position(int i)
{
    long p = dev[i].position;
    if (dev[i].mode == PLAYING) {
        p += (long)(now_ms() - dev[i].since);
        if (p >= dev[i].length) {
            dev[i].mode = STOPPED;
            dev[i].position = p = dev[i].length;
        }
    }
    return p;
}

static int reply(char *buf, unsigned size, const char *fmt, long n)
{
    char text[32];
    if (buf && size) {
        if (fmt) snprintf(text, sizeof text, fmt, n);
        else text[0] = 0;
        strncpy(buf, text, size - 1);
        buf[size - 1] = 0;
    }
    return 0;
}

unsigned mciSendStringA(const char *command, char *buf, unsigned size, void *hwnd)
{
    char cmd[1024], *verb, *a, *b, *c, *d, *save;
    int i;
    (void)hwnd;
    if (!command) return MCIERR_UNRECOGNIZED_COMMAND;
    strncpy(cmd, command, sizeof cmd - 1);
    cmd[sizeof cmd - 1] = 0;
    verb = strtok_r(cmd, " ", &save);
    a = strtok_r(NULL, " ", &save);
    b = strtok_r(NULL, " ", &save);
    c = strtok_r(NULL, " ", &save);
    d = strtok_r(NULL, " ", &save);
    (void)d;
    if (!verb || !a) return MCIERR_MISSING_PARAMETER;
    if (strcasecmp(verb, "open") == 0) {
        long ms = wav_length(a);
        if (!b || strcasecmp(b, "alias") != 0 || !c) return MCIERR_MISSING_PARAMETER;
        if (ms < 0) return MCIERR_FILE_NOT_FOUND;
        if (find(c) >= 0) return 289; /* MCIERR_DUPLICATE_ALIAS */
        for (i = 0; i < ALIASES && dev[i].alias[0]; i++) ;
        if (i == ALIASES) return 258; /* MCIERR_OUT_OF_MEMORY */
        memset(&dev[i], 0, sizeof dev[i]);
        strncpy(dev[i].alias, c, sizeof dev[i].alias - 1);
        dev[i].length = ms;
        return reply(buf, size, NULL, 0);
    }
    if ((i = find(a)) < 0) return MCIERR_INVALID_DEVICE_NAME;
    if (strcasecmp(verb, "close") == 0) {
        dev[i].alias[0] = 0;
    } else if (strcasecmp(verb, "play") == 0 || strcasecmp(verb, "resume") == 0) {
        if (strcasecmp(verb, "play") == 0 && position(i) >= dev[i].length) dev[i].position = 0;
        else dev[i].position = position(i);
        dev[i].mode = PLAYING;
        dev[i].since = now_ms();
    } else if (strcasecmp(verb, "pause") == 0 || strcasecmp(verb, "stop") == 0) {
        dev[i].position = position(i);
        dev[i].mode = strcasecmp(verb, "pause") == 0 && dev[i].mode == PLAYING ? PAUSED : STOPPED;
    } else if (strcasecmp(verb, "seek") == 0) {
        long to;
        if (!b || strcasecmp(b, "to") != 0 || !c) return MCIERR_MISSING_PARAMETER;
        to = strcasecmp(c, "start") == 0 ? 0 : strcasecmp(c, "end") == 0 ? dev[i].length : atol(c);
        dev[i].position = to < 0 ? 0 : to > dev[i].length ? dev[i].length : to;
        dev[i].mode = STOPPED;
    } else if (strcasecmp(verb, "status") == 0 && b) {
        long p = position(i);
        if (strcasecmp(b, "mode") == 0) {
            const char *m = dev[i].mode == PLAYING ? "playing" : dev[i].mode == PAUSED ? "paused" : "stopped";
            if (buf && size) { strncpy(buf, m, size - 1); buf[size - 1] = 0; }
            return 0;
        }
        if (strcasecmp(b, "length") == 0) return reply(buf, size, "%ld", dev[i].length);
        if (strcasecmp(b, "position") == 0) return reply(buf, size, "%ld", p);
        return MCIERR_UNRECOGNIZED_COMMAND;
    } else return MCIERR_UNRECOGNIZED_COMMAND;
    return reply(buf, size, NULL, 0);
}
