/* Stand-in for User32 (libUser32.so) GetSystemMetrics, asked by mdlMain.PrevInstance for SM_REMOTESESSION
   (Mono has no such function): this is never a remote desktop session. Declared As Long (64-bit). */
long GetSystemMetrics(int metric) { return 0; }
