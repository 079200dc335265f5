/* Stand-in for the native driver of the I-8017HW analog input module (pac_i8017HW.dll): a
   simulated module in each slot that holds one, with its single-ended/differential jumper, five
   input ranges each calibrated by a gain and an offset, and the analog inputs that the field gives
   (PAC_AI). The calibration is kept in memory, per process. Each call returns 0, or a negative
   status where the slot holds no module or the range or channel does not exist. */
#include <stdint.h>
#include <math.h>
#include "controller.h"

#define RANGES 5
#define UNITY 32768            /* the gain value that leaves the raw code as it is */
#define FACTORY_GAIN UNITY
#define FACTORY_OFFSET 0
#define LIB_VERSION 0x0100
#define FIRMWARE 0x0102

enum { OK = 0, NO_MODULE = -1, BAD_RANGE = -2, BAD_CHANNEL = -3 };

/* +/-10, 5, 2.5 and 1.25 V, and +/-20 mA: read as the volts across the module's 125 ohm shunt. */
static const double full_scale[RANGES] = { 10.0, 5.0, 2.5, 1.25, 20.0 };

/* Per slot and range: the calibration in use and the one saved as the default. */
static struct { int set; uint16_t gain[RANGES], saved_gain[RANGES]; int16_t offset[RANGES], saved_offset[RANGES]; } mod[8];

/* The jumper: slots listed in PAC_SINGLE_ENDED (comma-separated) are wired single-ended
   (16 channels), the others differential (8 channels). */
static int single_ended(int slot)
{
    return slot_listed("PAC_SINGLE_ENDED", slot);
}

static void recover(int slot)
{
    int r;
    for (r = 0; r < RANGES; r++) {
        mod[slot].gain[r] = mod[slot].saved_gain[r] = FACTORY_GAIN;
        mod[slot].offset[r] = mod[slot].saved_offset[r] = FACTORY_OFFSET;
    }
    mod[slot].set = 1;
}

/* The status of a call on a slot. */
static int check(int slot)
{
    if (!has_module(slot)) return NO_MODULE;
    if (!mod[slot].set) recover(slot);
    return OK;
}

/* The status of a call on a slot and range. */
static int check_range(int slot, int range)
{
    if (!has_module(slot)) return NO_MODULE;
    return range < 0 || range >= RANGES ? BAD_RANGE : check(slot);
}

/* The raw code of a channel: the input scaled to the range's full scale (+/-32768), then the
   range's calibration: code * gain / 32768 + offset, kept within 16 bits. */
static int raw(int slot, int ch, int range, int16_t *code)
{
    double in, v;
    int rc = check_range(slot, range);
    if (rc) return rc;
    if (ch < 0 || ch >= (single_ended(slot) ? 16 : 8)) return BAD_CHANNEL;
    in = analog_input(ch);
    if (range == 4) in = in / 125.0 * 1000.0;
    v = floor(in / full_scale[range] * 32768.0 + 0.5);
    v = floor(v * mod[slot].gain[range] / UNITY + 0.5) + mod[slot].offset[range];
    *code = (int16_t)(v > 32767 ? 32767 : v < -32768 ? -32768 : v);
    return OK;
}

int16_t pac_i8017HW_Init(int slot) { return (int16_t)check(slot); }

int16_t pac_i8017HW_GetLibVersion(void) { return LIB_VERSION; }

/* The date this stand-in was built. */
void pac_i8017HW_GetLibDate(char *date) { strcpy(date, __DATE__); }

int16_t pac_i8017HW_GetFirmwareVersion(int slot, int16_t *version)
{
    int rc = check(slot);
    if (!rc) *version = FIRMWARE;
    return (int16_t)rc;
}

/* 1 single-ended, 0 differential. */
int16_t pac_i8017HW_GetSingleEndJumper(int slot, int16_t *jumper)
{
    int rc = check(slot);
    if (!rc) *jumper = (int16_t)single_ended(slot);
    return (int16_t)rc;
}

int16_t pac_i8017HW_ReadGainOffset_Info(int16_t slot, int16_t range, uint16_t *gain, int16_t *offset)
{
    int rc = check_range(slot, range);
    if (rc) return (int16_t)rc;
    *gain = mod[slot].gain[range];
    *offset = mod[slot].offset[range];
    return OK;
}

int16_t pac_i8017HW_SetGainOffset_Info(int16_t slot, int16_t range, uint16_t gain, int16_t offset)
{
    int rc = check_range(slot, range);
    if (rc) return (int16_t)rc;
    mod[slot].gain[range] = gain;
    mod[slot].offset[range] = offset;
    return OK;
}

/* Saves a gain and offset as the range's default (the register type is not simulated: the
   module keeps one default per range). */
int16_t pac_i8017HW_SaveDefaultSetting(int16_t slot, int16_t range, uint16_t gain, int16_t offset, int16_t type)
{
    int rc = check_range(slot, range);
    (void)type;
    if (rc) return (int16_t)rc;
    mod[slot].saved_gain[range] = gain;
    mod[slot].saved_offset[range] = offset;
    return OK;
}

/* Puts the range's saved default back in use and gives it back. */
int16_t pac_i8017HW_LoadDefaultSetting(int16_t slot, int16_t range, uint16_t *gain, int16_t *offset)
{
    int rc = check_range(slot, range);
    if (rc) return (int16_t)rc;
    *gain = mod[slot].gain[range] = mod[slot].saved_gain[range];
    *offset = mod[slot].offset[range] = mod[slot].saved_offset[range];
    return OK;
}

/* The factory calibration, in use and as the default, for all five ranges. */
int16_t pac_i8017HW_RecoverDefaultSetting(int16_t slot)
{
    int rc = check(slot);
    if (!rc) recover(slot);
    return (int16_t)rc;
}

int16_t pac_i8017HW_ReadAIHex(int slot, int ch, int range, int16_t *code)
{
    return (int16_t)raw(slot, ch, range, code);
}

/* The calibrated code in the range's unit: V, or mA on the 20 mA range. */
int16_t pac_i8017HW_ReadAI(int slot, int ch, int range, float *value)
{
    int16_t code;
    int rc = raw(slot, ch, range, &code);
    if (!rc) *value = (float)(code * full_scale[range] / 32768.0);
    return (int16_t)rc;
}
