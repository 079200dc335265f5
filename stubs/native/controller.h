/* Stand-in for the embedded controller itself, for the native driver stand-ins: which slots hold
   a module, what the field gives the analog inputs, and the line that each output written to a
   module prints on standard error. Twin of stubs/Common/Controller.cs. */
#ifndef CONTROLLER_H
#define CONTROLLER_H
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

/* 1 where the slot is listed in the environment variable (comma-separated slots), else 0. */
static inline int slot_listed(const char *variable, int slot)
{
    const char *e = getenv(variable);
    char *end;
    while (e && *e) {
        long s = strtol(e, &end, 10);
        if (end != e && s == slot) return 1;
        e = strchr(end, ',');
        if (e) e++;
    }
    return 0;
}

/* Slots 0 to 7 hold a module, except those listed in PAC_EMPTY_SLOTS (comma-separated). */
static inline int has_module(int slot)
{
    return slot >= 0 && slot <= 7 && !slot_listed("PAC_EMPTY_SLOTS", slot);
}

/* Volts at analog input channel ch: the ch-th value in the file that PAC_AI_FILE names, read
   afresh at each call, else of PAC_AI; 0 where there is none. */
static inline double analog_input(int ch)
{
    const char *name = getenv("PAC_AI_FILE");
    const char *e = getenv("PAC_AI");
    FILE *f = name ? fopen(name, "r") : NULL;
    char text[4096];
    int i;
    if (f) {
        text[fread(text, 1, sizeof text - 1, f)] = 0;
        fclose(f);
        e = text;
    }
    if (!e || ch < 0) return 0;
    for (i = 0; i < ch && e; i++) {
        e = strchr(e, ',');
        if (e) e++;
    }
    return e ? atof(e) : 0;
}
#endif
