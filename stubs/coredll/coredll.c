/* Stand-in for the Windows CE coredll.dll: the four calls the program makes, answering success.
   Build: gcc -shared -fPIC -o libcoredll.so coredll.c */
typedef struct { unsigned char op, flags, alpha, format; } BLENDFUNCTION;

int PowerPolicyNotify(int message, int data) { return 1; }
int SetSystemPowerState(char **state, int flags, int options) { return 0; }
int ShowWindow(void *hwnd, int cmd) { return 1; }
int AlphaBlend(void *dst, int xd, int yd, int cxd, int cyd, void *src, int xs, int ys, int cxs, int cys,
               BLENDFUNCTION bf) { return 1; }
