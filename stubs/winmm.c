/*
 * Stand-in for Windows' winmm.dll (MCI), built as libwinmm.so, which Mono loads for
 * Form1's Declare of mciSendString. There is no audio device here: a take is silence as long as
 * the real time between "record" and "save", written as a PCM WAV in the format "set" gave.
 * It knows only the commands Form1 sends:
 *   open new type waveaudio alias A
 *   set A samplespersec N channels N bitspersample N alignment N
 *   record A
 *   save A "path"
 *   close A
 * It returns 0 on success, otherwise an MCI error code as mmsystem.h numbers them.
 */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <time.h>

#define MCIERR_UNRECOGNIZED_KEYWORD 259
#define MCIERR_UNRECOGNIZED_COMMAND 261
#define MCIERR_INVALID_DEVICE_NAME 263
#define MCIERR_OUT_OF_MEMORY 264
#define MCIERR_FILE_NOT_SAVED 286
#define MCIERR_DUPLICATE_ALIAS 289

#define MAX_DEVICES 8
#define MAX_TOKENS 16

struct device {
    char alias[64];
    int open;
    uint32_t samples_per_sec;
    uint16_t channels, bits_per_sample, alignment;
    int recording;
    uint64_t record_start_ns;
};

static struct device devices[MAX_DEVICES];

static uint64_t now_ns(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return (uint64_t)ts.tv_sec * 1000000000u + (uint64_t)ts.tv_nsec;
}

/* Splits the command at spaces; a word in double quotes keeps its spaces. */
static int split(char *line, char **tokens)
{
    int count = 0;
    char *p = line;
    while (*p && count < MAX_TOKENS) {
        while (*p == ' ')
            p++;
        if (!*p)
            break;
        if (*p == '"') {
            tokens[count++] = ++p;
            while (*p && *p != '"')
                p++;
        } else {
            tokens[count++] = p;
            while (*p && *p != ' ')
                p++;
        }
        if (*p)
            *p++ = '\0';
    }
    return count;
}

static struct device *find(const char *alias)
{
    for (int i = 0; i < MAX_DEVICES; i++)
        if (devices[i].open && strcasecmp(devices[i].alias, alias) == 0)
            return &devices[i];
    return NULL;
}

static int open_device(char **tokens, int count)
{
    if (count != 6 || strcasecmp(tokens[1], "new") || strcasecmp(tokens[2], "type") ||
        strcasecmp(tokens[3], "waveaudio") || strcasecmp(tokens[4], "alias"))
        return MCIERR_UNRECOGNIZED_KEYWORD;
    if (find(tokens[5]))
        return MCIERR_DUPLICATE_ALIAS;
    for (int i = 0; i < MAX_DEVICES; i++) {
        struct device *d = &devices[i];
        if (!d->open) {
            memset(d, 0, sizeof *d);
            snprintf(d->alias, sizeof d->alias, "%s", tokens[5]);
            d->open = 1;
            d->samples_per_sec = 11025;
            d->channels = 1;
            d->bits_per_sample = 8;
            d->alignment = 1;
            return 0;
        }
    }
    return MCIERR_OUT_OF_MEMORY;
}

static int set_format(struct device *d, char **tokens, int count)
{
    for (int i = 2; i + 1 < count; i += 2) {
        long value = strtol(tokens[i + 1], NULL, 10);
        if (!strcasecmp(tokens[i], "samplespersec"))
            d->samples_per_sec = (uint32_t)value;
        else if (!strcasecmp(tokens[i], "channels"))
            d->channels = (uint16_t)value;
        else if (!strcasecmp(tokens[i], "bitspersample"))
            d->bits_per_sample = (uint16_t)value;
        else if (!strcasecmp(tokens[i], "alignment"))
            d->alignment = (uint16_t)value;
        else
            return MCIERR_UNRECOGNIZED_KEYWORD;
    }
    return count % 2 ? MCIERR_UNRECOGNIZED_KEYWORD : 0;
}

static void put16(unsigned char *p, uint16_t v) { p[0] = v; p[1] = v >> 8; }
static void put32(unsigned char *p, uint32_t v) { put16(p, v); put16(p + 2, v >> 16); }

/* Writes the silence recorded so far; a "\" in the path is a separator. */
static int save(struct device *d, char *path)
{
    for (char *p = path; *p; p++)
        if (*p == '\\')
            *p = '/';
    uint64_t frames = 0;
    if (d->recording)
        frames = (now_ns() - d->record_start_ns) * d->samples_per_sec / 1000000000u;
    uint32_t data_size = (uint32_t)(frames * d->alignment);

    unsigned char header[44];
    memcpy(header, "RIFF", 4);
    put32(header + 4, 36 + data_size);
    memcpy(header + 8, "WAVEfmt ", 8);
    put32(header + 16, 16);
    put16(header + 20, 1);
    put16(header + 22, d->channels);
    put32(header + 24, d->samples_per_sec);
    put32(header + 28, d->samples_per_sec * d->alignment);
    put16(header + 32, d->alignment);
    put16(header + 34, d->bits_per_sample);
    memcpy(header + 36, "data", 4);
    put32(header + 40, data_size);

    FILE *f = fopen(path, "wb");
    if (!f)
        return MCIERR_FILE_NOT_SAVED;
    static unsigned char silence[65536];
    memset(silence, d->bits_per_sample == 8 ? 0x80 : 0, sizeof silence);
    int ok = fwrite(header, sizeof header, 1, f) == 1;
    for (uint32_t left = data_size; ok && left > 0;) {
        uint32_t n = left < sizeof silence ? left : sizeof silence;
        ok = fwrite(silence, 1, n, f) == n;
        left -= n;
    }
    if (fclose(f) != 0)
        ok = 0;
    return ok ? 0 : MCIERR_FILE_NOT_SAVED;
}

int mciSendString(const char *command, char *buffer, int buffer_size, void *callback)
{
    (void)callback;
    if (buffer && buffer_size > 0)
        buffer[0] = '\0';
    char line[1024];
    char *tokens[MAX_TOKENS];
    snprintf(line, sizeof line, "%s", command ? command : "");
    int count = split(line, tokens);
    if (count < 2)
        return MCIERR_UNRECOGNIZED_COMMAND;
    if (!strcasecmp(tokens[0], "open"))
        return open_device(tokens, count);

    struct device *d = find(tokens[1]);
    if (!strcasecmp(tokens[0], "set"))
        return d ? set_format(d, tokens, count) : MCIERR_INVALID_DEVICE_NAME;
    if (!strcasecmp(tokens[0], "record")) {
        if (!d)
            return MCIERR_INVALID_DEVICE_NAME;
        if (!d->recording) {
            d->recording = 1;
            d->record_start_ns = now_ns();
        }
        return 0;
    }
    if (!strcasecmp(tokens[0], "save")) {
        if (!d)
            return MCIERR_INVALID_DEVICE_NAME;
        return count == 3 ? save(d, tokens[2]) : MCIERR_FILE_NOT_SAVED;
    }
    if (!strcasecmp(tokens[0], "close")) {
        if (!d)
            return MCIERR_INVALID_DEVICE_NAME;
        d->open = 0;
        return 0;
    }
    return MCIERR_UNRECOGNIZED_COMMAND;
}
