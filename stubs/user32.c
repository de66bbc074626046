/* Stand-in for Windows' user32.dll, built into libuser32.so so that SelmeVan runs on Linux.
 * It is a device, not a port: the keyboard and the window that has the focus. It keeps the
 * low-level keyboard hook and plays each keystroke through it as Windows does (key-down then
 * key-up, with the US keyboard's virtual-key codes and Shift pressed around a shifted
 * character); a key-down that the hook lets through, and each Unicode key-down that SendInput
 * sends, gives its character to the focused window. Keys come from lines on standard input
 * (read on a thread of its own, started by the first SetWindowsHookExA; each line's received
 * text is written to standard output) or from TypeKeys, for the tests. In both, "^" makes the
 * next key a Ctrl combination ("^F2" is Ctrl+F2, F1 to F9) and "^^" types "^". */
#include <ctype.h>
#include <pthread.h>
#include <stdint.h>
#include <stdio.h>
#include <string.h>

typedef struct { uint32_t vkCode, scanCode, flags, time; uintptr_t dwExtraInfo; } KBDLLHOOKSTRUCT;
typedef struct { uint16_t wVk, wScan; uint32_t dwFlags, time; uintptr_t dwExtraInfo; } KEYBDINPUT;
typedef struct { int32_t dx, dy; uint32_t mouseData, dwFlags, time; uintptr_t dwExtraInfo; } MOUSEINPUT;
typedef struct { uint32_t type; union { MOUSEINPUT mi; KEYBDINPUT ki; } u; } INPUT;
typedef intptr_t (*HOOKPROC)(int nCode, uintptr_t wParam, KBDLLHOOKSTRUCT *lParam);

enum { WH_KEYBOARD_LL = 13, WM_KEYDOWN = 0x100, WM_KEYUP = 0x101, LLKHF_UP = 0x80,
       INPUT_KEYBOARD = 1, KEYEVENTF_KEYUP = 2, KEYEVENTF_UNICODE = 4, VK_LSHIFT = 0xA0, VK_LCONTROL = 0xA2, VK_F1 = 0x70, FOCUSED_SIZE = 4096 };

static HOOKPROC hook;
static uint16_t focused[FOCUSED_SIZE]; /* what the focused window received */
static int received;

static const char plain[] = "`1234567890-=[]\\;',./";
static const char shifted[] = "~!@#$%^&*()_+{}|:\"<>?";
static const int oem[] = { 0xC0, '1', '2', '3', '4', '5', '6', '7', '8', '9', '0', 0xBD, 0xBB,
                           0xDB, 0xDD, 0xDC, 0xBA, 0xDE, 0xBC, 0xBE, 0xBF };

static void receive(uint16_t c) { if (received < FOCUSED_SIZE) focused[received++] = c; }

static int play(int vk, int up)
{
    KBDLLHOOKSTRUCT k = { (uint32_t)vk, 0, up ? LLKHF_UP : 0, 0, 0 };
    HOOKPROC h = hook;
    return h && h(0, up ? WM_KEYUP : WM_KEYDOWN, &k) != 0;
}

/* Down then up; the focused window gets ch when the hook let the key-down through. */
static void stroke(int vk, uint16_t ch)
{
    if (!play(vk, 0) && ch) receive(ch);
    play(vk, 1);
}

/* Types one US-keyboard character; with ctrl the window gets its control code, as on Windows. */
static void type_char(char c, int ctrl)
{
    const char *p;
    int vk = 0, shift = 0;
    if (islower((unsigned char)c) || isdigit((unsigned char)c) || c == ' ') vk = toupper((unsigned char)c);
    else if (isupper((unsigned char)c)) vk = c, shift = 1;
    else if (c && (p = strchr(plain, c))) vk = oem[p - plain];
    else if (c && (p = strchr(shifted, c))) vk = oem[p - shifted], shift = 1;
    if (!vk) return;
    if (shift) play(VK_LSHIFT, 0);
    stroke(vk, ctrl ? (uint16_t)(c & 0x1F) : (uint16_t)c);
    if (shift) play(VK_LSHIFT, 1);
}

static void type_keys(const char *s)
{
    while (*s) {
        if (s[0] != '^' || !s[1] || s[1] == '^') { type_char(*s, 0); s += (s[0] == '^' && s[1]) ? 2 : 1; continue; }
        play(VK_LCONTROL, 0);
        if (s[1] == 'F' && s[2] >= '1' && s[2] <= '9') {
            stroke(VK_F1 + s[2] - '1', 0);
            s += 3;
        } else {
            type_char(s[1], 1);
            s += 2;
        }
        play(VK_LCONTROL, 1);
    }
}

static void *read_stdin(void *unused)
{
    char line[1024];
    (void)unused;
    while (fgets(line, sizeof line, stdin)) {
        line[strcspn(line, "\r\n")] = 0;
        received = 0;
        type_keys(line);
        for (int i = 0; i < received; i++) {
            unsigned c = focused[i];
            if (c < 0x80) putchar(c);
            else if (c < 0x800) printf("%c%c", 0xC0 | c >> 6, 0x80 | (c & 0x3F));
            else printf("%c%c%c", 0xE0 | c >> 12, 0x80 | (c >> 6 & 0x3F), 0x80 | (c & 0x3F));
        }
        putchar('\n');
        fflush(stdout);
    }
    return NULL;
}

void *SetWindowsHookExA(int idHook, HOOKPROC lpfn, void *hmod, uint32_t dwThreadId)
{
    static pthread_t reader;
    (void)hmod; (void)dwThreadId;
    if (idHook != WH_KEYBOARD_LL || !lpfn) return NULL;
    if (!reader) pthread_create(&reader, NULL, read_stdin, NULL);
    hook = lpfn;
    return (void *)lpfn;
}

int UnhookWindowsHookEx(void *hhk)
{
    if (!hhk || hhk != (void *)hook) return 0;
    hook = NULL;
    return 1;
}

intptr_t CallNextHookEx(void *hhk, int nCode, uintptr_t wParam, KBDLLHOOKSTRUCT *lParam)
{
    (void)hhk; (void)nCode; (void)wParam; (void)lParam;
    return 0; /* no other hook */
}

/* The focused window receives the character of each Unicode key-down. Like Windows, nothing is
 * sent when cbSize is not the size of INPUT. */
unsigned SendInput(unsigned nInputs, const INPUT *pInputs, int cbSize)
{
    if (cbSize != (int)sizeof(INPUT)) return 0;
    for (unsigned i = 0; i < nInputs; i++)
        if (pInputs[i].type == INPUT_KEYBOARD &&
            (pInputs[i].u.ki.dwFlags & (KEYEVENTF_UNICODE | KEYEVENTF_KEYUP)) == KEYEVENTF_UNICODE)
            receive(pInputs[i].u.ki.wScan);
    return nInputs;
}

/* The stand-in's own: types keys through the hook and copies what the focused window received
 * into out (at most size - 1 characters and a terminating zero); returns how many it received. */
int TypeKeys(const char *keys, uint16_t *out, int size)
{
    int n;
    received = 0;
    type_keys(keys);
    n = received < size - 1 ? received : size - 1;
    memcpy(out, focused, n * sizeof *out);
    out[n] = 0;
    return received;
}
