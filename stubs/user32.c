/* Stand-in for the Windows user32.dll, built as libuser32.so beside WikiBrowser.exe: only
   ShowWindow, with which MainForm hides and shows the wiki server's console. There is no
   console window here, so it reports what it was asked on stderr and returns 0. */
#include <stdio.h>

int ShowWindow(void *hwnd, int nCmdShow)
{
    fprintf(stderr, "user32 stand-in: ShowWindow(%p, %d)\n", hwnd, nCmdShow);
    return 0;
}
