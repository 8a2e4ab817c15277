/* Stand-in for user32.dll (Windows): GetWindowRect and GetClientRect, answered from the X server
   for Mono's X11 driver, where a control's Handle is the id of its X window. CalculatorBox.dll.config
   maps user32.dll to this library (libuser32.so); User32.targets builds it. */
#include <X11/Xlib.h>

typedef struct { int left, top, right, bottom; } RECT;

static int failed;

static int on_error(Display *display, XErrorEvent *error)
{
	failed = 1;
	return 0;
}

/* Fills rect with the window's size, placed at its top-left corner on the screen when onScreen is
   set, else at 0,0. Returns 0 when there is no display or no such window. */
static int window_rect(void *hWnd, RECT *rect, int onScreen)
{
	Display *display = XOpenDisplay(NULL);
	int (*previous)(Display *, XErrorEvent *);
	XWindowAttributes attributes;
	Window child;
	int x = 0, y = 0;

	rect->left = rect->top = rect->right = rect->bottom = 0;
	if (display == NULL) return 0;
	/* Mono's own handler stays in place for every other call. */
	previous = XSetErrorHandler(on_error);
	failed = 0;
	if (!XGetWindowAttributes(display, (Window)hWnd, &attributes))
		failed = 1;
	else if (onScreen)
		XTranslateCoordinates(display, (Window)hWnd, attributes.root, 0, 0, &x, &y, &child);
	XSync(display, False);
	XSetErrorHandler(previous);
	XCloseDisplay(display);
	if (failed) return 0;
	rect->left = x;
	rect->top = y;
	rect->right = x + attributes.width;
	rect->bottom = y + attributes.height;
	return 1;
}

int GetWindowRect(void *hWnd, RECT *lpRect)
{
	return window_rect(hWnd, lpRect, 1);
}

int GetClientRect(void *hWnd, RECT *lpRect)
{
	return window_rect(hWnd, lpRect, 0);
}
