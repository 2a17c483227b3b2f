/* Stand-in for the user32 calls that the program makes into a running ODIN trading terminal,
 * which is a Windows program. Built into libuser32.so beside the program, it plays a terminal
 * described by the folder named in the environment variable ODIN_TERMINAL:
 *   .caption     the caption of the terminal's main window (its title and edition, Diet or Client)
 *   any other    a market-watch window: the file's name is its caption, its lines are its rows,
 *                the fields tab-separated
 *   a subfolder  a child window with no caption and no list view
 * Window handles: 1 another top-level window, 2 the terminal, 3 its MDI client, 100 + i the
 * market-watch windows, 200 + i their list views. WM_COMMAND with the edition's copy command
 * puts that window's file, read afresh, on the clipboard through xclip. */
#include <dirent.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define WM_GETTEXT 0x0D
#define WM_GETTEXTLENGTH 0x0E
#define WM_COMMAND 0x111
#define GW_HWNDNEXT 2
#define GW_CHILD 5
#define MAX_WATCH 32

static char caption[256];
static char watch[MAX_WATCH][256];

static int compare(const void *a, const void *b) { return strcmp(a, b); }

/* Reads the folder afresh: the terminal's caption and the sorted names of its watch windows. */
static int load(void) {
    const char *dir = getenv("ODIN_TERMINAL");
    char path[1024];
    int count = 0;
    caption[0] = 0;
    if (!dir) return 0;
    snprintf(path, sizeof path, "%s/.caption", dir);
    FILE *f = fopen(path, "r");
    if (f) {
        if (fgets(caption, sizeof caption, f)) caption[strcspn(caption, "\r\n")] = 0;
        fclose(f);
    }
    DIR *d = opendir(dir);
    if (!d) return 0;
    struct dirent *e;
    while ((e = readdir(d)) && count < MAX_WATCH)
        if (e->d_name[0] != '.')  /* a subfolder's name keeps a trailing '/' */
            snprintf(watch[count++], sizeof watch[0], "%s%s", e->d_name, e->d_type == DT_DIR ? "/" : "");
    closedir(d);
    qsort(watch, count, sizeof watch[0], compare);
    return count;
}

static const char *text_of(intptr_t hwnd) {
    int count = load();
    if (hwnd == 1) return "Untitled - Notepad";
    if (hwnd == 2) return caption;
    if (hwnd >= 100 && hwnd < 100 + count) return strchr(watch[hwnd - 100], '/') ? "" : watch[hwnd - 100];
    return "";
}

intptr_t FindWindowA(const char *cls, const char *title) { return 1; }

intptr_t FindWindowExA(intptr_t parent, intptr_t after, const char *cls, const char *title) {
    int count = load();
    if (parent == 2 && cls && strcmp(cls, "MDIClient") == 0) return 3;
    if (parent >= 100 && parent < 100 + count && !strchr(watch[parent - 100], '/') && cls && strcmp(cls, "SysListView32") == 0)
        return parent + 100;
    return 0;
}

intptr_t GetWindow(intptr_t hwnd, int cmd) {
    int count = load();
    if (cmd == GW_CHILD) return hwnd == 3 && count > 0 ? 100 : 0;
    if (cmd != GW_HWNDNEXT) return 0;
    if (hwnd == 1) return 2;
    if (hwnd >= 100 && hwnd + 1 < 100 + count) return hwnd + 1;
    return 0;
}

intptr_t SendMessageA(intptr_t hwnd, int msg, intptr_t wparam, intptr_t lparam) {
    if (msg == WM_GETTEXTLENGTH) return strlen(text_of(hwnd));
    if (msg == WM_GETTEXT) {
        const char *text = text_of(hwnd);
        if (wparam <= 0) return 0;
        snprintf((char *)lparam, wparam, "%s", text);
        return strlen((char *)lparam);
    }
    if (msg == WM_COMMAND && hwnd >= 200) {
        int count = load();
        intptr_t copy = strstr(caption, "Diet") ? 0x81EB : strstr(caption, "Client") ? 0x82A2 : -1;
        if (wparam != copy || hwnd >= 200 + count) return 0;
        char command[1400];
        snprintf(command, sizeof command, "xclip -selection clipboard -i < '%s/%s' >/dev/null 2>&1",
                 getenv("ODIN_TERMINAL"), watch[hwnd - 200]);
        if (system(command) != 0) return 0;
    }
    return 0;
}
