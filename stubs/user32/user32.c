/* Stand-in for the three USER32.DLL calls that DataForm1_Load makes (there is no Win32 window
   menu under Mono). It keeps no menus: the calls succeed so that Load runs on. */
#include <stdint.h>

/* The window's system menu: the window handle serves as its handle. */
intptr_t GetSystemMenu(intptr_t hwnd, int bRevert) { return bRevert ? 0 : hwnd; }

/* Nonzero for success when there is a menu to delete from. */
int DeleteMenu(intptr_t hMenu, int uPosition, int wFlags) { return hMenu != 0; }

/* Nonzero for success when there is a window to redraw. */
int DrawMenuBar(intptr_t hwnd) { return hwnd != 0; }
