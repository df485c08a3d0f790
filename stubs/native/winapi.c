/* Stand-in for the Windows DLL entry points that the program declares
 * (kernel32, user32, winmm, netapi32), loaded by Mono as libkernel32.so,
 * libuser32.so, libwinmm.so and libnetapi32.so from stubs/lib.
 * Each call appends "<dll> <function> <args...>" to $STUB_LOG
 * (default /tmp/pcshutdown-stubs.log) and answers as a working system would.
 * It never touches the real clock, a device, the screen or the sound card. */
#include <stdarg.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>

typedef int32_t BOOL;
typedef uint32_t DWORD;
typedef void *HANDLE;

static const char *log_path(void)
{
    const char *p = getenv("STUB_LOG");
    return (p && *p) ? p : "/tmp/pcshutdown-stubs.log";
}

static void record(const char *fmt, ...)
{
    FILE *f = fopen(log_path(), "a");
    va_list ap;
    if (!f) return;
    va_start(ap, fmt);
    vfprintf(f, fmt, ap);
    va_end(ap);
    fputc('\n', f);
    fclose(f); /* flushes each line */
}

/* ---- kernel32 ---- */

static intptr_t next_handle = 0x100;

/* CDTrayControl.vb passes lpSecurityAttributes and hTemplateFile as 32-bit Integer. */
HANDLE CreateFileA(const char *name, DWORD access, DWORD share, int32_t security,
                   DWORD disposition, DWORD flags, int32_t template_file)
{
    intptr_t h = next_handle++;
    record("kernel32 CreateFile path=%s access=0x%x share=%u disposition=%u handle=%ld",
           name ? name : "", access, share, disposition, (long)h);
    return (HANDLE)h;
}

HANDLE CreateFile(const char *name, DWORD access, DWORD share, int32_t security,
                  DWORD disposition, DWORD flags, int32_t template_file)
{
    return CreateFileA(name, access, share, security, disposition, flags, template_file);
}

HANDLE CreateFileW(const uint16_t *name, DWORD access, DWORD share, int32_t security,
                   DWORD disposition, DWORD flags, int32_t template_file)
{
    char buf[1024];
    size_t i = 0;
    for (; name && name[i] && i < sizeof buf - 1; i++)
        buf[i] = name[i] < 128 ? (char)name[i] : '?';
    buf[i] = 0;
    return CreateFileA(buf, access, share, security, disposition, flags, template_file);
}

BOOL DeviceIoControl(HANDLE h, DWORD code, void *in, DWORD in_size, void *out,
                     DWORD out_size, DWORD *returned, void *overlapped)
{
    const unsigned char *b = in;
    /* In the pass-through request that CDTrayControl.vb builds, the six-byte
     * SCSI command starts at byte 28. */
    if (b && in_size >= 34)
        record("kernel32 DeviceIoControl handle=%ld code=0x%x cdb=%02x.%02x.%02x.%02x.%02x.%02x",
               (long)(intptr_t)h, code, b[28], b[29], b[30], b[31], b[32], b[33]);
    else
        record("kernel32 DeviceIoControl handle=%ld code=0x%x", (long)(intptr_t)h, code);
    if (returned) *returned = 0;
    return 1;
}

BOOL CloseHandle(HANDLE h)
{
    record("kernel32 CloseHandle handle=%ld", (long)(intptr_t)h);
    return 1;
}

static BOOL record_time(const char *fn, const uint16_t *st)
{
    if (!st) return 0;
    /* year, month, dayOfWeek, day, hour, minute, second, milliseconds */
    record("kernel32 %s %04u-%02u-%02u %02u:%02u:%02u", fn,
           st[0], st[1], st[3], st[4], st[5], st[6]);
    return 1;
}

BOOL SetSystemTime(const uint16_t *st) { return record_time("SetSystemTime", st); }
BOOL SetLocalTime(const uint16_t *st) { return record_time("SetLocalTime", st); }
DWORD GetLastError(void) { return 0; }

/* ---- user32 ---- */

/* Form1.vb declares SendMessageA with four 32-bit Integers. */
intptr_t SendMessageA(intptr_t hwnd, DWORD msg, uintptr_t wparam, intptr_t lparam)
{
    record("user32 SendMessageA hwnd=%ld msg=%u wparam=%ld lparam=%ld",
           (long)(int32_t)hwnd, msg, (long)(int32_t)wparam, (long)(int32_t)lparam);
    return 0;
}

intptr_t SendMessage(intptr_t hwnd, DWORD msg, uintptr_t wparam, intptr_t lparam)
{
    return SendMessageA(hwnd, msg, wparam, lparam);
}

BOOL RegisterHotKey(HANDLE hwnd, int32_t id, DWORD modifiers, DWORD vk)
{
    record("user32 RegisterHotKey hwnd=%ld id=%d modifiers=%u vk=%u",
           (long)(intptr_t)hwnd, id, modifiers, vk);
    return 1;
}

BOOL UnregisterHotKey(HANDLE hwnd, int32_t id)
{
    record("user32 UnregisterHotKey hwnd=%ld id=%d", (long)(intptr_t)hwnd, id);
    return 1;
}

static intptr_t foreground = 0x10010;

HANDLE GetForegroundWindow(void)
{
    record("user32 GetForegroundWindow");
    return (HANDLE)foreground;
}

BOOL SetForegroundWindow(HANDLE hwnd)
{
    record("user32 SetForegroundWindow hwnd=%ld", (long)(intptr_t)hwnd);
    if (hwnd) foreground = (intptr_t)hwnd;
    return 1;
}

DWORD GetWindowThreadProcessId(HANDLE hwnd, DWORD *pid)
{
    record("user32 GetWindowThreadProcessId hwnd=%ld", (long)(intptr_t)hwnd);
    if (pid) *pid = 1;
    return (DWORD)((intptr_t)hwnd & 0xffff) + 1;
}

BOOL AttachThreadInput(DWORD attach, DWORD attach_to, BOOL on)
{
    record("user32 AttachThreadInput %u %u %d", attach, attach_to, on);
    return 1;
}

HANDLE FindWindowA(const char *cls, const char *title)
{
    record("user32 FindWindow class=%s title=%s", cls ? cls : "", title ? title : "");
    return 0;
}

HANDLE FindWindow(const char *cls, const char *title) { return FindWindowA(cls, title); }

/* ---- winmm ---- */

BOOL PlaySoundA(const char *sound, HANDLE hmod, DWORD flags)
{
    record("winmm PlaySound %s flags=%u", sound ? sound : "", flags);
    return 1;
}

BOOL PlaySound(const char *sound, HANDLE hmod, DWORD flags)
{
    return PlaySoundA(sound, hmod, flags);
}

static DWORD volume = 0xFFFFFFFF;

static const char *volume_path(void)
{
    static char p[4096];
    snprintf(p, sizeof p, "%s.volume", log_path());
    return p;
}

DWORD waveOutGetVolume(HANDLE hwo, DWORD *vol)
{
    FILE *f = fopen(volume_path(), "r");
    unsigned int v;
    if (f) {
        if (fscanf(f, "%x", &v) == 1) volume = v;
        fclose(f);
    }
    record("winmm waveOutGetVolume 0x%08x", volume);
    if (vol) *vol = volume;
    return 0;
}

DWORD waveOutSetVolume(HANDLE hwo, DWORD vol)
{
    FILE *f = fopen(volume_path(), "w");
    volume = vol;
    if (f) {
        fprintf(f, "%08x\n", vol);
        fclose(f);
    }
    record("winmm waveOutSetVolume 0x%08x", vol);
    return 0;
}

/* ---- netapi32 ---- */

int32_t NetGetJoinInformation(const uint16_t *server, uint16_t **name, int32_t *status)
{
    const char *w = getenv("STUB_WORKGROUP");
    size_t i, n;
    if (!w || !*w) w = "WORKGROUP";
    for (n = 0; w[n]; n++) ;
    record("netapi32 NetGetJoinInformation %s", w);
    if (name) {
        *name = malloc((n + 1) * sizeof(uint16_t));
        for (i = 0; i <= n; i++) (*name)[i] = (unsigned char)w[i];
    }
    if (status) *status = 2; /* NetSetupWorkgroupName */
    return 0;
}

int32_t NetApiBufferFree(void *p)
{
    free(p);
    return 0;
}
