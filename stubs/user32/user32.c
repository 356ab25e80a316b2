/* Stand-in for the Windows user32 calls the editor declares (BRIROTECTextControl.vb: WindowFromPoint,
 * GetClassName, GetWindowRect), built as libuser32.so beside the programs. Linux has no Windows windows:
 * no point lies over one, and a window that does not exist has no class name and no rectangle. */
#include <stddef.h>
#include <stdint.h>

void *WindowFromPoint(int32_t x, int32_t y) { (void)x; (void)y; return NULL; }

int32_t GetClassNameA(void *window, char *name, int32_t size)
{
    (void)window;
    if (name && size > 0) name[0] = 0;
    return 0;
}

int32_t GetClassName(void *window, char *name, int32_t size) { return GetClassNameA(window, name, size); }

int32_t GetWindowRect(void *window, void *rect) { (void)window; (void)rect; return 0; }
