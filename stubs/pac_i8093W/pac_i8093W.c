/*
 * Stand-in for the native driver pac_i8093W.dll and the 3-channel encoder counter module it
 * drives; neither can be had here. Built as libpac_i8093W.so, which Mono loads for
 * "pac_i8093W.dll". It keeps each channel's settings and counter in the process and counts the
 * samples of the text file named by PAC_I8093W_SIGNALS, one sample a line:
 *     slot channel ms A B Z
 * (time in milliseconds, levels 0 or 1). Lines appended while a program runs are taken in by
 * the next reading call on that channel.
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <stdint.h>

#define SLOTS 7
#define CHANNELS 3
#define LIB_VERSION 0x0100
#define FIRMWARE_VERSION 0x0102

typedef struct {
    int mode, xor_value, preset, index;
    uint32_t counter;
    int a, b, z;            /* last line levels, after the XOR */
    long offset;            /* how far the signals file has been read for this channel */
    long newest_ms;         /* time of the newest sample taken in */
    long *a_times;          /* times at which A became active, oldest first */
    size_t a_count, a_room;
} channel_t;

static channel_t channels[SLOTS][CHANNELS];

static channel_t *find(int slot, int channel)
{
    if (slot < 1 || slot > SLOTS || channel < 0 || channel >= CHANNELS)
        return NULL;
    return &channels[slot - 1][channel];
}

static void remember_a(channel_t *c, long ms)
{
    size_t old = 0;
    while (old < c->a_count && c->a_times[old] <= ms - 1000)
        old++;
    memmove(c->a_times, c->a_times + old, (c->a_count - old) * sizeof(long));
    c->a_count -= old;
    if (c->a_count == c->a_room) {
        c->a_room = c->a_room ? 2 * c->a_room : 64;
        c->a_times = realloc(c->a_times, c->a_room * sizeof(long));
    }
    c->a_times[c->a_count++] = ms;
}

/* Quadrant positions in the order A leads B: 00, 10, 11, 01. */
static int quadrant_position(int a, int b)
{
    return a ? (b ? 2 : 1) : (b ? 3 : 0);
}

static void take_sample(channel_t *c, long ms, int a, int b, int z)
{
    int invert = c->xor_value != 0;
    a = (a != 0) ^ invert;
    b = (b != 0) ^ invert;
    z = (z != 0) ^ invert;
    int a_rose = a && !c->a, b_rose = b && !c->b;
    int32_t step = 0;
    if (c->mode == 1)
        step = a_rose - b_rose;
    else if (c->mode == 2)
        step = a_rose ? (b ? -1 : 1) : 0;
    else if (c->mode == 3) {
        int turn = (quadrant_position(a, b) - quadrant_position(c->a, c->b) + 4) % 4;
        step = turn == 1 ? 1 : turn == 3 ? -1 : 0;
    }
    c->counter += (uint32_t)step;
    if (z && !c->z)
        c->index = 1;
    if (a_rose)
        remember_a(c, ms);
    c->a = a;
    c->b = b;
    c->z = z;
    c->newest_ms = ms;
}

/* Takes in the samples for this channel that were added to the file since the last call. */
static void take_in(channel_t *c, int slot, int channel)
{
    const char *name = getenv("PAC_I8093W_SIGNALS");
    FILE *file = name ? fopen(name, "r") : NULL;
    if (!file)
        return;
    char line[256];
    fseek(file, c->offset, SEEK_SET);
    while (fgets(line, sizeof line, file) && strchr(line, '\n')) {
        int s, ch, a, b, z;
        long ms;
        c->offset = ftell(file);
        if (sscanf(line, "%d %d %ld %d %d %d", &s, &ch, &ms, &a, &b, &z) == 6 && s == slot && ch == channel)
            take_sample(c, ms, a, b, z);
    }
    fclose(file);
}

static channel_t *reading(int slot, int channel)
{
    channel_t *c = find(slot, channel);
    if (c)
        take_in(c, slot, channel);
    return c;
}

int pac_i8093W_Init(int slot)
{
    if (!find(slot, 0))
        return -1;
    for (int i = 0; i < CHANNELS; i++) {
        channel_t *c = find(slot, i);
        c->mode = 1;
        c->xor_value = 0;
        c->preset = 0;
        c->counter = 0;
        c->index = 0;
    }
    return 0;
}

int pac_i8093W_SetPresetValue(int slot, int channel, int presetValue)
{
    channel_t *c = find(slot, channel);
    if (!c)
        return -1;
    c->preset = presetValue;
    return 0;
}

int pac_i8093W_GetPresetValue(int slot, int channel, int *presetValue)
{
    channel_t *c = find(slot, channel);
    if (!c)
        return -1;
    *presetValue = c->preset;
    return 0;
}

int pac_i8093W_ResetEncoder(int slot, int channel)
{
    channel_t *c = reading(slot, channel);
    if (!c)
        return -1;
    c->counter = (uint32_t)c->preset;
    c->index = 0;
    return 0;
}

int pac_i8093W_GetLineStatus(int slot, int channel, int *a, int *b, int *z)
{
    channel_t *c = reading(slot, channel);
    if (!c)
        return -1;
    *a = c->a;
    *b = c->b;
    *z = c->z;
    return 0;
}

int pac_i8093W_GetIndex(int slot, int channel, int *index)
{
    channel_t *c = reading(slot, channel);
    if (!c)
        return -1;
    *index = c->index;
    return 0;
}

int pac_i8093W_Read32BitEncoder(int slot, int channel, int *value)
{
    channel_t *c = reading(slot, channel);
    if (!c)
        return -1;
    *value = (int)c->counter;
    return 0;
}

int pac_i8093W_ReadFreq(int slot, int channel, float *frequency)
{
    channel_t *c = reading(slot, channel);
    if (!c)
        return -1;
    int count = 0;
    for (size_t i = 0; i < c->a_count; i++)
        count += c->a_times[i] > c->newest_ms - 1000;
    *frequency = (float)count;
    return 0;
}

short pac_i8093W_GetFirmwareVersion(int slot)
{
    return find(slot, 0) ? FIRMWARE_VERSION : -1;
}

short pac_i8093W_GetLibVersion(void)
{
    return LIB_VERSION;
}

void pac_i8093W_GetLibDate(char *libdate)
{
    snprintf(libdate, 64, "%s", __DATE__);
}

int pac_i8093W_SetMode(int slot, int channel, int mode)
{
    channel_t *c = find(slot, channel);
    if (!c)
        return -1;
    c->mode = mode;
    return 0;
}

int pac_i8093W_GetMode(int slot, int channel, int *mode)
{
    channel_t *c = find(slot, channel);
    if (!c)
        return -1;
    *mode = c->mode;
    return 0;
}

int pac_i8093W_SetXOR(int slot, int channel, int xor_value)
{
    channel_t *c = find(slot, channel);
    if (!c)
        return -1;
    c->xor_value = xor_value;
    return 0;
}

int pac_i8093W_GetXOR(int slot, int channel, int *xor_value)
{
    channel_t *c = find(slot, channel);
    if (!c)
        return -1;
    *xor_value = c->xor_value;
    return 0;
}
