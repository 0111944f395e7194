/* Stand-in for Windows' winmm.dll, built into libwinmm.so beside the player on Linux. It exports
 * mciSendStringA alone and answers only the MCI commands that csMusicLibrary sends, for one device
 * at a time. It makes no sound: the position follows the clock times the speed, and the song ends,
 * mode stopped, when the position reaches the length. The length comes from the file itself: for
 * MP3 from the first frame header's bitrate and the file's size, for WAV from its header. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <time.h>

#define MCIERR_UNRECOGNIZED_COMMAND 261
#define MCIERR_INVALID_DEVICE_NAME 263
#define MCIERR_FILE_NOT_FOUND 275
#define MCIERR_DUPLICATE_ALIAS 289
#define MCIERR_INVALID_FILE 296

static struct {
    int open, playing, paused, speed, audio_on, left, right;
    char alias[64];
    double length, base, started; /* milliseconds */
} dev;

static double now_ms(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return ts.tv_sec * 1000.0 + ts.tv_nsec / 1e6;
}

/* The position now; a song that has reached its length stops there. */
static double position(void)
{
    double pos = dev.base;
    if (dev.playing)
        pos += (now_ms() - dev.started) * dev.speed / 1000.0;
    if (pos >= dev.length) {
        pos = dev.length;
        dev.playing = 0;
        dev.base = pos;
    }
    return pos;
}

static const int mpeg1_layer3[] = {0, 32, 40, 48, 56, 64, 80, 96, 112, 128, 160, 192, 224, 256, 320};
static const int mpeg2_layer3[] = {0, 8, 16, 24, 32, 40, 48, 56, 64, 80, 96, 112, 128, 144, 160};

/* Length in ms of an MP3 or WAV file, or an MCI error number as a negative value. */
static double file_length(const char *path)
{
    FILE *f = fopen(path, "rb");
    if (!f)
        return -MCIERR_FILE_NOT_FOUND;
    unsigned char b[65536];
    size_t n = fread(b, 1, sizeof b, f);
    fseek(f, 0, SEEK_END);
    long size = ftell(f);
    fclose(f);
    if (n >= 12 && !memcmp(b, "RIFF", 4) && !memcmp(b + 8, "WAVE", 4)) {
        unsigned int byte_rate = 0;
        for (size_t i = 12; i + 8 <= n;) {
            unsigned int len = b[i + 4] | b[i + 5] << 8 | b[i + 6] << 16 | (unsigned)b[i + 7] << 24;
            if (!memcmp(b + i, "fmt ", 4) && i + 16 <= n)
                byte_rate = b[i + 16] | b[i + 17] << 8 | b[i + 18] << 16 | (unsigned)b[i + 19] << 24;
            if (!memcmp(b + i, "data", 4) && byte_rate)
                return len * 1000.0 / byte_rate;
            i += 8 + len + (len & 1);
        }
        return -MCIERR_INVALID_FILE;
    }
    size_t start = 0;
    if (n >= 10 && !memcmp(b, "ID3", 3))
        start = 10 + (b[6] << 21 | b[7] << 14 | b[8] << 7 | b[9]) + (b[5] & 0x10 ? 10 : 0);
    for (size_t i = start; i + 4 <= n; i++) {
        int version = b[i + 1] >> 3 & 3, layer = b[i + 1] >> 1 & 3, index = b[i + 2] >> 4;
        if (b[i] != 0xFF || (b[i + 1] & 0xE0) != 0xE0 || version == 1 || layer != 1 || index == 0 ||
            index == 15 || (b[i + 2] >> 2 & 3) == 3)
            continue;
        int kbps = version == 3 ? mpeg1_layer3[index] : mpeg2_layer3[index];
        return (size - (long)i) * 8.0 / kbps;
    }
    return -MCIERR_INVALID_FILE;
}

/* Splits a command into words; a quoted path is one word. */
static int split(char *s, char **w, int max)
{
    int n = 0;
    while (*s && n < max) {
        while (*s == ' ')
            s++;
        if (!*s)
            break;
        char end = ' ';
        if (*s == '"')
            end = *s++;
        w[n++] = s;
        while (*s && *s != end)
            s++;
        if (*s)
            *s++ = 0;
    }
    return n;
}

static int answer(char *ret, unsigned int size, const char *text)
{
    if (ret && size) {
        strncpy(ret, text, size - 1);
        ret[size - 1] = 0;
    }
    return 0;
}

static int answer_number(char *ret, unsigned int size, double value)
{
    char text[32];
    snprintf(text, sizeof text, "%ld", (long)value);
    return answer(ret, size, text);
}

int mciSendStringA(const char *command, char *ret, unsigned int size, void *callback)
{
    char copy[1024], *w[12];
    (void)callback;
    answer(ret, size, "");
    snprintf(copy, sizeof copy, "%s", command);
    int n = split(copy, w, 12);
    if (n < 2)
        return MCIERR_UNRECOGNIZED_COMMAND;
    if (!strcasecmp(w[0], "open")) {
        const char *alias = n >= 4 && !strcasecmp(w[n - 2], "alias") ? w[n - 1] : w[1];
        if (dev.open && !strcasecmp(alias, dev.alias))
            return MCIERR_DUPLICATE_ALIAS;
        double length = file_length(w[1]);
        if (length < 0)
            return (int)-length;
        memset(&dev, 0, sizeof dev);
        dev.open = dev.audio_on = 1;
        dev.speed = dev.left = dev.right = 1000;
        dev.length = length;
        snprintf(dev.alias, sizeof dev.alias, "%s", alias);
        return 0;
    }
    if (!strcasecmp(w[0], "close") && !strcasecmp(w[1], "all")) {
        dev.open = 0;
        return 0;
    }
    if (!dev.open || strcasecmp(w[1], dev.alias))
        return MCIERR_INVALID_DEVICE_NAME;
    double pos = position();
    const char *last = w[n - 1];
    if (!strcasecmp(w[0], "close")) {
        dev.open = 0;
    } else if (!strcasecmp(w[0], "play") || (!strcasecmp(w[0], "resume") && dev.paused)) {
        dev.base = pos;
        dev.started = now_ms();
        dev.playing = 1;
        dev.paused = 0;
    } else if (!strcasecmp(w[0], "pause") && dev.playing) {
        dev.base = pos;
        dev.playing = 0;
        dev.paused = 1;
    } else if (!strcasecmp(w[0], "stop") || (!strcasecmp(w[0], "seek") && n == 4)) {
        dev.base = strcasecmp(w[0], "seek") ? pos : atof(last) < dev.length ? atof(last) : dev.length;
        dev.playing = dev.paused = 0;
    } else if (!strcasecmp(w[0], "status") && n >= 3) {
        if (!strcasecmp(last, "mode"))
            return answer(ret, size, dev.playing ? "playing" : dev.paused ? "paused" : "stopped");
        if (!strcasecmp(last, "length"))
            return answer_number(ret, size, dev.length);
        if (!strcasecmp(last, "position"))
            return answer_number(ret, size, pos);
        if (!strcasecmp(last, "speed"))
            return answer_number(ret, size, dev.speed);
        if (!strcasecmp(last, "audio"))
            return answer(ret, size, dev.audio_on ? "on" : "off");
        if (!strcasecmp(last, "volume"))
            return answer_number(ret, size, !strcasecmp(w[2], "left") ? dev.left : !strcasecmp(w[2], "right") ? dev.right : (dev.left + dev.right) / 2);
        return MCIERR_UNRECOGNIZED_COMMAND;
    } else if (!strcasecmp(w[0], "set") && n >= 4 && !strcasecmp(w[2], "speed")) {
        dev.speed = atoi(last);
        dev.started = now_ms();
        dev.base = pos;
    } else if (!strcasecmp(w[0], "setaudio") && n >= 3) {
        if (!strcasecmp(last, "on") || !strcasecmp(last, "off"))
            dev.audio_on = !strcasecmp(last, "on");
        else if (!strcasecmp(w[2], "left") || !strcasecmp(w[2], "volume"))
            dev.left = atoi(last);
        if (!strcasecmp(w[2], "right") || !strcasecmp(w[2], "volume"))
            dev.right = atoi(last);
    } else if (strcasecmp(w[0], "set") && strcasecmp(w[0], "pause") && strcasecmp(w[0], "resume")) {
        return MCIERR_UNRECOGNIZED_COMMAND;
    }
    return 0;
}
