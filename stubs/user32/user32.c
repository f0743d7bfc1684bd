/*
 * Stand-in for the one user32 call the program makes, SendMessageA (CB_SHOWDROPDOWN when a combo
 * gets the focus), as a native library (libUser32.so) that Mono binds for `Declare ... Lib "User32"`.
 * Mono's windows are not Windows windows, so no message reaches them: the call does nothing and
 * returns 0, and the combo opens when clicked, as any other.
 */
long SendMessageA(int hwnd, int wMsg, int wParam, int lParam)
{
    (void)hwnd;
    (void)wMsg;
    (void)wParam;
    (void)lParam;
    return 0;
}
