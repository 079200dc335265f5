/* Stand-in for Windows CE's multimedia timer (mmtimer.dll): timeBeginPeriod and timeEndPeriod,
   and timeSetEvent, which calls the callback on a thread of its own after every uDelay
   milliseconds (TIME_PERIODIC) or once (TIME_ONESHOT), until timeKillEvent stops it. The clock is
   the monotonic one, fine enough for any resolution, so uResolution is taken as given. */
#include <pthread.h>
#include <stdint.h>
#include <stdlib.h>
#include <time.h>

#define TIMERR_NOERROR 0
#define TIMERR_NOCANDO 97
#define MMSYSERR_INVALPARAM 11
#define TIME_PERIODIC 1

typedef void (*timer_callback)(uint32_t id, uint32_t msg, uintptr_t user, uintptr_t dw1, uintptr_t dw2);

struct timer {
    uint32_t id, delay, periodic;
    int killed, detached;
    timer_callback callback;
    uintptr_t user;
    pthread_t thread;
    pthread_cond_t wake;
    struct timer *next;
};

static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;
static struct timer *timers;
static uint32_t last_id;
static int periods;

uint32_t timeBeginPeriod(uint32_t period)
{
    if (period == 0) return TIMERR_NOCANDO;
    pthread_mutex_lock(&lock);
    periods++;
    pthread_mutex_unlock(&lock);
    return TIMERR_NOERROR;
}

/* Ends a period begun before; TIMERR_NOCANDO where none is. */
uint32_t timeEndPeriod(uint32_t period)
{
    uint32_t rc = TIMERR_NOCANDO;
    pthread_mutex_lock(&lock);
    if (period != 0 && periods > 0) { periods--; rc = TIMERR_NOERROR; }
    pthread_mutex_unlock(&lock);
    return rc;
}

/* Takes a timer out of the list; 0 where it is not in it. */
static struct timer *take(uint32_t id)
{
    struct timer **p, *t;
    for (p = &timers; *p && (*p)->id != id; p = &(*p)->next) { }
    if ((t = *p)) *p = t->next;
    return t;
}

/* The timer's thread: waits for each due time, then calls the callback, outside the lock. A
   one-shot timer ends itself after its call; a timer stopped from its own callback frees itself. */
static void *run(void *arg)
{
    struct timer *t = arg;
    struct timespec due;
    int self;
    clock_gettime(CLOCK_MONOTONIC, &due);
    pthread_mutex_lock(&lock);
    for (;;) {
        due.tv_sec += t->delay / 1000;
        due.tv_nsec += (long)(t->delay % 1000) * 1000000;
        if (due.tv_nsec >= 1000000000) { due.tv_sec++; due.tv_nsec -= 1000000000; }
        while (!t->killed && pthread_cond_timedwait(&t->wake, &lock, &due) == 0) { }
        if (t->killed) break;
        pthread_mutex_unlock(&lock);
        t->callback(t->id, 0, t->user, 0, 0);
        pthread_mutex_lock(&lock);
        if (!t->periodic && !t->killed) {
            take(t->id);
            t->killed = t->detached = 1;
            pthread_detach(t->thread);
        }
        if (t->killed) break;
    }
    self = t->detached;
    pthread_mutex_unlock(&lock);
    if (self) {
        pthread_cond_destroy(&t->wake);
        free(t);
    }
    return NULL;
}

/* Starts a timer; gives back its id, 0 where it cannot. */
uint32_t timeSetEvent(uint32_t delay, uint32_t resolution, timer_callback callback, uintptr_t user, uint32_t event)
{
    pthread_condattr_t attr;
    struct timer *t;
    (void)resolution;
    if (delay == 0 || !callback || !(t = calloc(1, sizeof *t))) return 0;
    t->delay = delay;
    t->periodic = (event & TIME_PERIODIC) != 0;
    t->callback = callback;
    t->user = user;
    pthread_condattr_init(&attr);
    pthread_condattr_setclock(&attr, CLOCK_MONOTONIC);
    pthread_cond_init(&t->wake, &attr);
    pthread_mutex_lock(&lock);
    t->id = ++last_id;
    if (pthread_create(&t->thread, NULL, run, t) != 0) {
        pthread_mutex_unlock(&lock);
        free(t);
        return 0;
    }
    t->next = timers;
    timers = t;
    pthread_mutex_unlock(&lock);
    return t->id;
}

/* Stops a timer: no callback starts after this returns. Called from the timer's own callback it
   lets that call finish; from elsewhere it waits for a running callback to end. */
uint32_t timeKillEvent(uint32_t id)
{
    struct timer *t;
    int self;
    pthread_mutex_lock(&lock);
    if (!(t = take(id))) { pthread_mutex_unlock(&lock); return MMSYSERR_INVALPARAM; }
    t->killed = 1;
    self = t->detached = pthread_equal(t->thread, pthread_self());
    if (self) pthread_detach(t->thread);
    pthread_cond_signal(&t->wake);
    pthread_mutex_unlock(&lock);
    if (self) return TIMERR_NOERROR;
    pthread_join(t->thread, NULL);
    pthread_cond_destroy(&t->wake);
    free(t);
    return TIMERR_NOERROR;
}
