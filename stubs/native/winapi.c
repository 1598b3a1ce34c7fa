/*
 * Stand-in for the few user32, gdi32 and kernel32 calls of Form1 and NativeMethods (SetMenuInfo,
 * DrawMenuBar, CreateSolidBrush, DeleteObject, Sleep), reached under Mono through the <dllmap>
 * entries of App.config. Mono draws its own menus, so they cannot be coloured here: SetMenuInfo
 * applies nothing and says so. A brush is a small block that holds its colour until DeleteObject.
 */
#include <stdlib.h>
#include <time.h>

typedef struct { int color; } brush;

int SetMenuInfo(void *hmenu, const void *info) { return 0; }

int DrawMenuBar(void *hwnd) { return 1; }

void *CreateSolidBrush(int color)
{
    brush *b = malloc(sizeof(brush));
    if (b) b->color = color;
    return b;
}

int DeleteObject(void *object)
{
    if (!object) return 0;
    free(object);
    return 1;
}

void Sleep(int milliseconds)
{
    struct timespec t = { milliseconds / 1000, (long)(milliseconds % 1000) * 1000000L };
    nanosleep(&t, NULL);
}
