/* Stand-in for the two functions of Windows' user32.dll that FixedLinkLabel calls. Windows
   is not here: the build makes this into libuser32.so beside the program, where Mono finds
   it. It keeps the current cursor's handle and changes nothing on the screen. */

static int current;

/* With module 0 the name is the id of a predefined system cursor, which is its handle
   here; other modules hold no cursors. */
int LoadCursor(int hInstance, int lpCursorName)
{
    return hInstance == 0 ? lpCursorName : 0;
}

/* Makes hCursor the current cursor and hands back the one before. */
int SetCursor(int hCursor)
{
    int previous = current;
    current = hCursor;
    return previous;
}
