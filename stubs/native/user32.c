/* Stand-in for user32.dll (the Windows desktop): SetForegroundWindow and ShowWindow, which the launcher
   and the program call. There is no Windows desktop under Mono/X11, so both only report success.
   Built by build.sh into out/libuser32.so and mapped with a <dllmap> in the programs' .exe.config. */
int SetForegroundWindow(long hwnd) { (void)hwnd; return 1; }
int ShowWindow(long hwnd, int cmd) { (void)hwnd; (void)cmd; return 1; }
