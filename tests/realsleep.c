/*
 * Test helper, preloaded before libfaketime: libfaketime 0.9.10 shifts an absolute
 * CLOCK_MONOTONIC sleep by the faked wall-clock time, so Mono's own short sleeps (its garbage
 * collector waits with them) fail with EINVAL and abort the run. This hands every
 * clock_nanosleep straight to the kernel; the tests fake only the wall clock.
 */
#define _GNU_SOURCE
#include <errno.h>
#include <sys/syscall.h>
#include <time.h>
#include <unistd.h>

int clock_nanosleep(clockid_t clock, int flags, const struct timespec *request, struct timespec *remain)
{
    return syscall(SYS_clock_nanosleep, clock, flags, request, remain) == 0 ? 0 : errno;
}
