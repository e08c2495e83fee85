/* Stand-in for the one user32.dll call that FormStage makes (HideCaret), for the non-Windows
   build only: Mono's own user32 mapping lacks it. Built to libuser32.so beside the exe by
   src/part.vbproj; 小学２年算数.exe.config maps user32.dll onto it. It hides nothing. */
int HideCaret(void *hwnd)
{
    return 1;
}
