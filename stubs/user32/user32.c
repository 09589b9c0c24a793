/* Stand-in for the Windows window manager (user32), which is not on this machine.
 * It exports only the functions the editor declares (ModWindowUpdate, ScrollBarRestore) so that
 * its calls run under Mono: no window is locked and no scroll position is moved. Built with gcc
 * as libuser32.so beside the exe, where Mono finds it for Lib "user32". */
#include <stdint.h>

int LockWindowUpdate(void *hWndLock)
{
    (void)hWndLock;
    return 1;
}

/* EM_GETSCROLLPOS leaves the POINT as the caller set it; every message answers 0. */
intptr_t SendMessageA(void *hWnd, int wMsg, int wParam, void *lParam)
{
    (void)hWnd; (void)wMsg; (void)wParam; (void)lParam;
    return 0;
}
