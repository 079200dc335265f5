/* Stand-in for the I-9093 encoder module's native driver (pac_i9093.dll): the functions that 025's
   pac9093 wrapper declares. Each slot 0 to 7 holds a simulated three-channel encoder module; what
   a Set call stores, its Get twin reads back. The field's count comes from PAC_ENCODER; the line
   status, index, latched and next positions follow it (stubs/README.md). Status 0 is no error. */
#include <stdint.h>
#include "controller.h"

#define CHANNELS 3
#define LIB_VERSION 0x0101
#define FIRMWARE_VERSION 0x0200
#define LIB_DATE "Dec 15 2026 09:30:00"
enum { NO_ERROR = 0, ERR_SLOT = -1, ERR_MODULE = -2, ERR_CHANNEL = -3 };

struct channel {
    int32_t mode, xor, preset, filter, first, distance, next, latched, offset;
    int armed;
    uint8_t trig_mode, pre_steps, trig_out;
};
static struct module { struct channel ch[CHANNELS]; uint8_t ex_signal; } modules[8];

/* The field's count at channel ch: the ch-th value of PAC_ENCODER (comma-separated), 0 where there
   is none. */
static int32_t field_count(int ch)
{
    const char *e = getenv("PAC_ENCODER");
    while (e && ch-- > 0) {
        e = strchr(e, ',');
        if (e) e++;
    }
    return e ? (int32_t)strtoll(e, NULL, 10) : 0;
}

/* The module's count: the field's count less the one it had at the last ResetEncoder. */
static int32_t count(int ch, const struct channel *c)
{
    return (int32_t)((uint32_t)field_count(ch) - (uint32_t)c->offset);
}

static short slot_status(int slot)
{
    if (slot < 0 || slot > 7) return ERR_SLOT;
    return has_module(slot) ? NO_ERROR : ERR_MODULE;
}

/* The channel's state, once the count has passed the trigger positions it reached: the last one
   passed is latched and the next lies a trigger distance on (none without a distance). NULL, with
   the status in *status, where the slot or channel holds none. */
static struct channel *channel(int slot, int ch, short *status)
{
    struct channel *c;
    int64_t n;
    if ((*status = slot_status(slot)) != NO_ERROR) return NULL;
    if (ch < 0 || ch >= CHANNELS) {
        *status = ERR_CHANNEL;
        return NULL;
    }
    c = &modules[slot].ch[ch];
    n = count(ch, c);
    if (c->armed && n >= c->next) {
        if (c->distance > 0) {
            c->latched = (int32_t)(c->next + (n - c->next) / c->distance * c->distance);
            c->next = c->latched + c->distance;
        } else {
            c->latched = c->next;
            c->next = c->armed = 0;
        }
    }
    return c;
}

short pac_i9093_GetLibVersion(void) { return LIB_VERSION; }

void pac_i9093_GetLibDate(uint8_t *libDate) { strcpy((char *)libDate, LIB_DATE); }

short pac_i9093_GetFirmwareVersion(int slot)
{
    short s = slot_status(slot);
    return s != NO_ERROR ? s : FIRMWARE_VERSION;
}

/* Starts the module afresh: every setting 0, its count going on from the field's. */
short pac_i9093_Init(int slot)
{
    short s = slot_status(slot);
    if (s == NO_ERROR) memset(&modules[slot], 0, sizeof modules[slot]);
    return s;
}

/* A reading of one channel: the value of expr, c being the channel. */
#define READING(Name, type, expr) \
    short Name(int slot, int ch, type *value) \
    { \
        short s; \
        struct channel *c = channel(slot, ch, &s); \
        if (c) *value = (expr); \
        return s; \
    }

/* A channel setting stored by Set and read back by Get. */
#define SETTING(Set, Get, field, type) \
    short Set(int slot, int ch, type value) \
    { \
        short s; \
        struct channel *c = channel(slot, ch, &s); \
        if (c) c->field = value; \
        return s; \
    } \
    READING(Get, type, c->field)

SETTING(pac_i9093_SetMode, pac_i9093_GetMode, mode, int32_t)
SETTING(pac_i9093_SetXOR, pac_i9093_GetXOR, xor, int32_t)
SETTING(pac_i9093_SetPresetValue, pac_i9093_GetPresetValue, preset, int32_t)
SETTING(pac_i9093_SetLowPassFilter, pac_i9093_GetLowPassFilter, filter, int32_t)
SETTING(pac_i9093_SetExTrigMode, pac_i9093_GetExTrigMode, trig_mode, uint8_t)
SETTING(pac_i9093_SetTrigDistance, pac_i9093_GetTrigDistance, distance, int32_t)
SETTING(pac_i9093_SetPreTriggerSteps, pac_i9093_GetPreTriggerSteps, pre_steps, uint8_t)
SETTING(pac_i9093_ConfigTriggerOut, pac_i9093_GetTriggerOutConfig, trig_out, uint8_t)
READING(pac_i9093_GetFirstTrigPosition, int32_t, c->first)
READING(pac_i9093_ReadLatchedPosition, int32_t, c->latched)
READING(pac_i9093_ReadNextPosition, int32_t, c->next)
READING(pac_i9093_Read32BitEncoder, int32_t, count(ch, c))
/* The index (C) line: on at the index mark, count 0. */
READING(pac_i9093_GetIndex, int32_t, count(ch, c) == 0)

/* The first trigger position, which also becomes the next one. */
short pac_i9093_SetFirstTrigPosition(int slot, int ch, int32_t position)
{
    short s;
    struct channel *c = channel(slot, ch, &s);
    if (c) {
        c->first = c->next = position;
        c->armed = 1;
    }
    return s;
}

/* No next position: no trigger is pending until a new first trigger position is set. */
short pac_i9093_ClearNextPosition(int slot, int ch)
{
    short s;
    struct channel *c = channel(slot, ch, &s);
    if (c) c->next = c->armed = 0;
    return s;
}

/* The count goes on from 0. */
short pac_i9093_ResetEncoder(int slot, int ch)
{
    short s;
    struct channel *c = channel(slot, ch, &s);
    if (c) c->offset = field_count(ch);
    return s;
}

/* A and B: the quadrature phase of the count (00, 10, 11, 01 counting up); C: the index line. */
short pac_i9093_GetLineStatus(int slot, int ch, int32_t *a, int32_t *b, int32_t *z)
{
    short s;
    struct channel *c = channel(slot, ch, &s);
    if (c) {
        uint32_t q = (uint32_t)count(ch, c) & 3;
        *a = q == 1 || q == 2;
        *b = q >= 2;
        *z = count(ch, c) == 0;
    }
    return s;
}

/* The external signal's edge, one for the whole module. */
short pac_i9093_SetExSignal(int slot, uint8_t edge)
{
    short s = slot_status(slot);
    if (s == NO_ERROR) modules[slot].ex_signal = edge;
    return s;
}

short pac_i9093_GetExSignal(int slot, uint8_t *edge)
{
    short s = slot_status(slot);
    if (s == NO_ERROR) *edge = modules[slot].ex_signal;
    return s;
}
