/* Stand-in for Windows' user32.dll, which Mono does not have. The build makes it as
   libuser32.so beside the program, where Mono looks for "user32.dll". It holds only HideCaret,
   which ChatTextControl calls when the mouse enters a message: there is no Windows caret here,
   so there is nothing to hide, and it reports success as Windows does. */
int HideCaret(int hWnd)
{
    return 1;
}
