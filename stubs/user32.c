/* Stand-in for Windows' user32.dll, built as libuser32.so (copied as libUser32.so too) so that Mono
   finds it beside the program. It holds no windows: FindWindow, EnumChildWindows and SendMessage go
   to the handlers that the CATIA stand-in's dialog registers (GraphTreeReordering.vb); the calls
   that src/ makes only to ready CATIA's dialog get a plain answer. */
#include <stdint.h>

typedef intptr_t (*find_fn)(const char *caption);
typedef intptr_t (*child_fn)(intptr_t parent, int index);
typedef intptr_t (*send_fn)(intptr_t hwnd, uint32_t msg, intptr_t wparam, intptr_t lparam);
typedef int (*enum_fn)(intptr_t hwnd, intptr_t lparam);

static find_fn on_find;
static child_fn on_child;
static send_fn on_send;

void RegisterHandlers(find_fn find, child_fn child, send_fn send)
{
    on_find = find;
    on_child = child;
    on_send = send;
}

intptr_t FindWindow(const char *class_name, const char *caption)
{
    return on_find ? on_find(caption) : 0;
}

int EnumChildWindows(intptr_t parent, enum_fn callback, intptr_t lparam)
{
    for (int i = 0; on_child; i++) {
        intptr_t child = on_child(parent, i);
        if (!child || !callback(child, lparam))
            break;
    }
    return 1;
}

intptr_t SendMessage(intptr_t hwnd, uint32_t msg, intptr_t wparam, intptr_t lparam)
{
    return on_send ? on_send(hwnd, msg, wparam, lparam) : 0;
}

intptr_t ShowWindow(intptr_t hwnd, intptr_t cmd) { return 0; }
int SetFocus(int hwnd) { return 0; }
int GetDlgCtrlID(int hwnd) { return hwnd; }
