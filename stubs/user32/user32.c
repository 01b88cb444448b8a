/* Stand-in for the Windows user32.dll, built as libuser32.so: the four calls that MainForm declares.
 * It keeps the foreground window handle and writes one line a call to standard output for the
 * calls that would change the screen or type. */
#include <stdio.h>

/* The window the user was typing in before the keyboard came up. */
static int foreground = 1;

int GetForegroundWindow(void)
{
	return foreground;
}

int SetForegroundWindow(int hWnd)
{
	printf("SetForegroundWindow %d\n", hWnd);
	fflush(stdout);
	if (hWnd == 0)
		return 0;
	foreground = hWnd;
	return 1;
}

int BringWindowToTop(int hWnd)
{
	printf("BringWindowToTop %d\n", hWnd);
	fflush(stdout);
	return hWnd != 0;
}

int keybd_event(unsigned char bVk, unsigned char bScan, int dwFlags, int dwExtraInfo)
{
	printf("keybd_event %d %d %d %d\n", bVk, bScan, dwFlags, dwExtraInfo);
	fflush(stdout);
	return 0;
}
