/* Stand-in for the handheld's power calls in coredll.dll (the backlight is a device this machine
   does not have). Built as libcoredll.so, which Mono loads for "coredll.dll". It only hands out
   and takes back request handles; no power state changes. */
#include <stdint.h>

static intptr_t last_handle;

intptr_t SetPowerRequirement(const char *device, int state, int device_flags,
                             void *system_state, int state_flags)
{
    return ++last_handle;
}

int ReleasePowerRequirement(intptr_t handle)
{
    return handle != 0 ? 0 : 87;
}
