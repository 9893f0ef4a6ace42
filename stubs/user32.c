/* Stand-in for Windows' user32, built into libuser32.so next to the exe, where Mono looks for it.
   It exports the two calls Form1 declares to drag its borderless window. The system's window move
   is not rebuilt: both return, and SendMessageA writes one line naming the message it got. */
#include <stdio.h>

int ReleaseCapture(void)
{
    return 1;
}

int SendMessageA(int hwnd, int wMsg, int wParam, int *lParam)
{
    printf("user32: SendMessageA(hwnd %d, message 0x%X, wParam %d)\n", hwnd, wMsg, wParam);
    fflush(stdout);
    return 0;
}
