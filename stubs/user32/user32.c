/*
 * Stand-in for the two calls of Windows' user32 that DreamNote's borderless windows make
 * (modResize.ReleaseCapture and SendMessage with WM_NCLBUTTONDOWN). Windows' window manager is a
 * host that can't be had under Mono on X11, and Mono throws EntryPointNotFoundException for
 * user32, so a click on a title bar would throw before a double-click could toggle maximise.
 * Here the calls do nothing: the window is not dragged or resized by the system, and the rest of
 * each handler runs. Built as libuser32.so beside DreamNote.exe, where Mono finds "user32".
 */
int ReleaseCapture(void)
{
    return 1;
}

long SendMessageA(void *hWnd, unsigned int msg, long wParam, long lParam)
{
    return 0;
}
