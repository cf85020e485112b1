/* Stand-in for the keyboard half of Windows' user32, for Mono on X11 (DllImport "user32" finds
 * libuser32.so). keybd_event hands the key to the X server through XTest as a press, or a release
 * with KEYEVENTF_KEYUP, so it comes back to the program later as queued input, as on Windows. */
#include <X11/Xlib.h>
#include <X11/keysym.h>
#include <X11/extensions/XTest.h>

#define KEYEVENTF_KEYUP 2

static Display *display;

/* The virtual keys that KB and WjDataGrid send. */
static KeySym keysym_of(unsigned char vk)
{
	if (vk >= 37 && vk <= 40)
		return XK_Left + (vk - 37);	/* Left, Up, Right, Down */
	if (vk >= 112 && vk <= 135)
		return XK_F1 + (vk - 112);	/* F1 to F24 */
	if (vk == 18)
		return XK_Alt_L;
	if (vk == 44)
		return XK_Print;
	return NoSymbol;
}

void keybd_event(unsigned char vk, unsigned char scan, int flags, int extra)
{
	KeyCode code;

	if (display == NULL && (display = XOpenDisplay(NULL)) == NULL)
		return;
	code = XKeysymToKeycode(display, keysym_of(vk));
	/* A key the display has no keycode for is dropped: keycode 0 is an X error that ends the program. */
	if (code == 0)
		return;
	XTestFakeKeyEvent(display, code, !(flags & KEYEVENTF_KEYUP), CurrentTime);
	XFlush(display);
}
