/* Stand-in for WINMM.DLL sndPlaySoundA, the "saved" beep of gp_ShowConfirmMessage: plays nothing and
   reports success. */
int sndPlaySoundA(char *sound, int flags) { return 1; }
