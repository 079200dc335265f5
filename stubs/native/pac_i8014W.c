/* Stand-in for the I-8014W module's native driver (pac_i8014W.dll), called by the pac8014WNet
   stand-in and by the project's own wrapper (031): a simulated I-8014W in every slot that holds a
   module (controller.h), kept in memory. Its analog inputs are the PAC_AI volts; the jumper is
   single-ended in the slots listed in PAC_SINGLE_ENDED, differential elsewhere. */
#include <pthread.h>
#include <time.h>
#include <unistd.h>
#include "controller.h"

#define RANGES 5
#define FIFO_SIZE 4096
#define CLOCK_HZ 8000000.0 /* the pacer's clock: a sample period is a whole number of its ticks */
#define TIMEOUT_MS 1000    /* a read gives up when no sample came for this long */
#define ST_ERROR (-1)
#define ST_TIMEOUT (-6)

/* Full scale of the ranges +/-10 V, 5 V, 2.5 V, 1.25 V (volts) and +/-20 mA (milliamps). */
static const double full_scale[RANGES] = { 10, 5, 2.5, 1.25, 20 };
/* The factory calibration of each range: it undoes the converter's own gain and offset error. */
static const unsigned short factory_gain[RANGES] = { 33030, 32920, 32810, 32700, 32980 };
static const short factory_offset[RANGES] = { -14, 9, -6, 4, 11 };

struct module {
    int ready;
    unsigned short gain[RANGES];
    short offset[RANGES];
    short ch[16], range[16], count, mode, source, state;
    double rate, start;
    int running, latched;
    long made, taken;               /* samples that entered the FIFO since the start, and read */
    short single_ch, single_range;  /* where single samples come from; -1 for none */
};

static struct module modules[8];
static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;

static double now_ms(void)
{
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC, &t);
    return t.tv_sec * 1000.0 + t.tv_nsec / 1e6;
}

static short clamp(double code)
{
    code = code < 0 ? code - 0.5 : code + 0.5;
    return code > 32767 ? 32767 : code < -32768 ? -32768 : (short)code;
}

/* The module in a slot, NULL for an empty one; its calibration starts at the factory values. */
static struct module *module(short slot)
{
    struct module *m;
    int r;
    if (!has_module(slot)) return NULL;
    m = &modules[slot];
    if (!m->ready) {
        for (r = 0; r < RANGES; r++) { m->gain[r] = factory_gain[r]; m->offset[r] = factory_offset[r]; }
        m->single_ch = -1;
        m->ready = 1;
    }
    return m;
}

/* Raw code of the converter for channel ch on range r, before calibration. */
static short raw_code(int ch, int r)
{
    double ideal = analog_input(ch) / full_scale[r] * 32768;
    return clamp((ideal - factory_offset[r]) * 32768 / factory_gain[r]);
}

static double calibrated(struct module *m, int r, short raw)
{
    return raw * (double)m->gain[r] / 32768 + m->offset[r];
}

/* Brings the FIFO up to now: a running scan clocks samples in at its rate; once the FIFO is full
   it latches and takes no more. A scan on the external trigger waits for a signal nothing gives. */
static void fill(struct module *m)
{
    long made;
    if (!m->running || m->latched || m->source == 2) return;
    made = (long)((now_ms() - m->start) * m->rate / 1000);
    if (made - m->taken > FIFO_SIZE) { made = m->taken + FIFO_SIZE; m->latched = 1; }
    m->made = made;
}

/* Takes up to count samples out of the FIFO; sample k comes from entry k of the scan list, in
   turn. With no scan running and the FIFO empty, single samples of the SetChannelGain channel. */
static int take(struct module *m, short *data, int count)
{
    int n, i;
    pthread_mutex_lock(&lock);
    fill(m);
    n = m->made - m->taken < count ? (int)(m->made - m->taken) : count;
    for (i = 0; i < n; i++, m->taken++)
        data[i] = raw_code(m->ch[m->taken % m->count], m->range[m->taken % m->count]);
    if (n == 0 && !m->running && m->single_ch >= 0)
        for (n = 0; n < count; n++) data[n] = raw_code(m->single_ch, m->single_range);
    pthread_mutex_unlock(&lock);
    return n;
}

/* Reads until some samples came (all: until count came), or none came for TIMEOUT_MS. */
static short read_fifo(short slot, short *data, int count, int all, int *read)
{
    struct module *m = module(slot);
    double last = now_ms();
    int n;
    *read = 0;
    if (!m) return ST_ERROR;
    while (*read < count && (all || *read == 0)) {
        n = take(m, data + *read, count - *read);
        if (n > 0) last = now_ms();
        else if (now_ms() - last > TIMEOUT_MS) return ST_TIMEOUT;
        else usleep(1000);
        *read += n;
    }
    return 0;
}

short pac_i8014W_Init(short slot)
{
    return module(slot) ? 0 : ST_ERROR;
}

/* 1 where the slot is listed in PAC_SINGLE_ENDED, else 0 (differential). */
short pac_i8014W_SingleEndJumper(short slot)
{
    return (short)slot_listed("PAC_SINGLE_ENDED", slot);
}

/* Keeps the scan list and settings; the rate becomes a whole number of pacer clock ticks, and
   that real rate is given back. */
short pac_i8014W_ConfigMagicScan(short slot, short *ch, short *range, short count, float rate,
                                 short mode, short source, short state, float *real)
{
    struct module *m = module(slot);
    long ticks;
    if (!m || count < 1 || count > 16 || rate <= 0) return ST_ERROR;
    ticks = (long)(CLOCK_HZ / rate + 0.5);
    pthread_mutex_lock(&lock);
    memcpy(m->ch, ch, count * sizeof *ch);
    memcpy(m->range, range, count * sizeof *range);
    m->count = count;
    m->rate = CLOCK_HZ / (ticks < 1 ? 1 : ticks);
    m->mode = mode;
    m->source = source;
    m->state = state;
    *real = (float)m->rate;
    pthread_mutex_unlock(&lock);
    return 0;
}

/* Empties the FIFO; a running scan starts over at the head of its list. */
short pac_i8014W_ClearFIFO(short slot)
{
    struct module *m = module(slot);
    if (!m) return ST_ERROR;
    pthread_mutex_lock(&lock);
    m->made = m->taken = 0;
    m->latched = 0;
    m->start = now_ms();
    pthread_mutex_unlock(&lock);
    return 0;
}

short pac_i8014W_StartMagicScan(short slot)
{
    struct module *m = module(slot);
    if (!m || m->count == 0) return ST_ERROR;
    pac_i8014W_ClearFIFO(slot);
    m->running = 1;
    return 0;
}

/* Stops the clock; what the FIFO holds can still be read. */
short pac_i8014W_StopMagicScan(short slot)
{
    struct module *m = module(slot);
    if (!m) return ST_ERROR;
    pthread_mutex_lock(&lock);
    fill(m);
    m->running = 0;
    pthread_mutex_unlock(&lock);
    return 0;
}

short pac_i8014W_ReadFIFO(short slot, short *data, short count, short *read)
{
    int n;
    short ret = read_fifo(slot, data, count, 0, &n);
    *read = (short)n;
    return ret;
}

short pac_i8014W_ReadFIFO_BlockMode(short slot, short *data, int count, int *read)
{
    return read_fifo(slot, data, count, 1, read);
}

/* Volts (milliamps on the 20 mA range) of a raw code on range r, with the slot's calibration. */
short pac_i8014W_CalibrateData(short slot, short r, short raw, float *value)
{
    struct module *m = module(slot);
    if (!m || r < 0 || r >= RANGES) return ST_ERROR;
    *value = (float)(clamp(calibrated(m, r, raw)) * full_scale[r] / 32768);
    return 0;
}

/* The version of this library, and the module's firmware versions. */
short pac_i8014W_LibVersion(void)
{
    return 0x0100;
}

short pac_i8014W_FirmwareVer_L1(short slot)
{
    return module(slot) ? 1 : ST_ERROR;
}

short pac_i8014W_FirmwareVer_L2(short slot)
{
    return module(slot) ? 2 : ST_ERROR;
}

/* The factory gain and offset of range r (where they are kept, registry_type, is one place here). */
short pac_i8014W_LoadDefaultSetting(short slot, short r, unsigned short *gain, short *offset, short registry_type)
{
    if (!module(slot) || r < 0 || r >= RANGES) return ST_ERROR;
    *gain = factory_gain[r];
    *offset = factory_offset[r];
    return 0;
}

/* Stores the gain and offset that range r applies from now on. */
short pac_i8014W_SetGainOffset_Info(short slot, short r, unsigned short gain, short offset)
{
    struct module *m = module(slot);
    if (!m || r < 0 || r >= RANGES) return ST_ERROR;
    m->gain[r] = gain;
    m->offset[r] = offset;
    return 0;
}

short pac_i8014W_ReadGainOffset(short slot, short r, unsigned short *gain, short *offset)
{
    struct module *m = module(slot);
    if (!m || r < 0 || r >= RANGES) return ST_ERROR;
    *gain = m->gain[r];
    *offset = m->offset[r];
    return 0;
}

/* The factory values back for every range of the slot. */
short pac_i8014W_RecoverDefaultSetting(short slot)
{
    struct module *m = module(slot);
    int r;
    if (!m) return ST_ERROR;
    for (r = 0; r < RANGES; r++) pac_i8014W_SetGainOffset_Info(slot, r, factory_gain[r], factory_offset[r]);
    return 0;
}

/* The channel and range that single FIFO samples come from. */
short pac_i8014W_SetChannelGain(short slot, short ch, short r)
{
    struct module *m = module(slot);
    if (!m || r < 0 || r >= RANGES) return ST_ERROR;
    m->single_ch = ch;
    m->single_range = r;
    return 0;
}

/* Calibrated code of channel ch on range r. */
short pac_i8014W_ReadAIHex(short slot, short ch, short r, short *code)
{
    struct module *m = module(slot);
    if (!m || r < 0 || r >= RANGES) return ST_ERROR;
    *code = clamp(calibrated(m, r, raw_code(ch, r)));
    return 0;
}

/* Volts (mA) of channel ch on range r, calibrated. */
short pac_i8014W_ReadAI(short slot, short ch, short r, float *value)
{
    short code;
    short ret = pac_i8014W_ReadAIHex(slot, ch, r, &code);
    if (ret == 0) *value = (float)(code * full_scale[r] / 32768);
    return ret;
}
