/* Stand-in for the Windows user32.dll functions that SeltaVik calls through Declare, built as
 * libuser32.so for Mono (build.sh): RegisterHotKey and UnregisterHotKey (a table of registered
 * hotkeys), and EnumDisplaySettingsA and ChangeDisplaySettingsA (a stand-in display with a
 * fixed list of modes and a current mode). */
#include <string.h>

#define HOTKEYS 64
static struct { int used; void *hwnd; int id; unsigned mods, vk; } hotkey[HOTKEYS];

/* Fails when the modifier and key pair, or the window's id, is already held. */
int RegisterHotKey(void *hwnd, int id, unsigned mods, unsigned vk)
{
    int i, slot = -1;
    for (i = 0; i < HOTKEYS; i++) {
        if (hotkey[i].used) {
            if ((hotkey[i].mods == mods && hotkey[i].vk == vk) ||
                (hotkey[i].hwnd == hwnd && hotkey[i].id == id)) return 0;
        } else if (slot < 0) slot = i;
    }
    if (slot < 0) return 0;
    hotkey[slot].used = 1;
    hotkey[slot].hwnd = hwnd;
    hotkey[slot].id = id;
    hotkey[slot].mods = mods;
    hotkey[slot].vk = vk;
    return 1;
}

int UnregisterHotKey(void *hwnd, int id)
{
    int i;
    for (i = 0; i < HOTKEYS; i++)
        if (hotkey[i].used && hotkey[i].hwnd == hwnd && hotkey[i].id == id) {
            hotkey[i].used = 0;
            return 1;
        }
    return 0;
}

/* DEVMODEA as Windows lays it out, up to dmDisplayFrequency. */
typedef struct {
    char dmDeviceName[32];
    unsigned short dmSpecVersion, dmDriverVersion, dmSize, dmDriverExtra;
    unsigned dmFields;
    int dmPositionX, dmPositionY;
    unsigned dmDisplayOrientation, dmDisplayFixedOutput;
    short dmColor, dmDuplex, dmYResolution, dmTTOption, dmCollate;
    char dmFormName[32];
    unsigned short dmLogPixels;
    unsigned dmBitsPerPel, dmPelsWidth, dmPelsHeight, dmDisplayFlags, dmDisplayFrequency;
} DEVMODEA;

static const unsigned modes[][2] = { {800, 600}, {1024, 768}, {1280, 1024}, {1920, 1080} };
static const unsigned rates[] = { 60, 75 };
#define MODES (sizeof modes / sizeof modes[0] * 2)
static unsigned current_w = 1024, current_h = 768, current_f = 60;

static void fill(DEVMODEA *dm, unsigned w, unsigned h, unsigned f)
{
    dm->dmBitsPerPel = 32;
    dm->dmPelsWidth = w;
    dm->dmPelsHeight = h;
    dm->dmDisplayFrequency = f;
    dm->dmDisplayFlags = 0;
    dm->dmFields = 0x40000 | 0x80000 | 0x100000 | 0x400000;
    strcpy(dm->dmDeviceName, "STANDIN");
}

/* Mode n of the list, or the current mode for ENUM_CURRENT_SETTINGS (-1). */
int EnumDisplaySettingsA(const char *device, int n, DEVMODEA *dm)
{
    (void)device;
    if (dm == NULL) return 0;
    if (n == -1 || n == -2) {
        fill(dm, current_w, current_h, current_f);
        return 1;
    }
    if (n < 0 || (unsigned)n >= MODES) return 0;
    fill(dm, modes[n / 2][0], modes[n / 2][1], rates[n % 2]);
    return 1;
}

/* DISP_CHANGE_SUCCESSFUL (0) for a listed mode, DISP_CHANGE_BADMODE (-2) otherwise; with
 * CDS_TEST (2) the mode is only checked. NULL goes back to the current mode. */
int ChangeDisplaySettingsA(DEVMODEA *dm, unsigned flags)
{
    unsigned i;
    if (dm == NULL) return 0;
    for (i = 0; i < MODES; i++) {
        if (modes[i / 2][0] == dm->dmPelsWidth && modes[i / 2][1] == dm->dmPelsHeight &&
            rates[i % 2] == dm->dmDisplayFrequency && (dm->dmBitsPerPel == 32 || dm->dmBitsPerPel == 0)) {
            if (!(flags & 2)) {
                current_w = dm->dmPelsWidth;
                current_h = dm->dmPelsHeight;
                current_f = dm->dmDisplayFrequency;
            }
            return 0;
        }
    }
    return -2;
}
