/* Stand-in for crwrap32.dll, the VB helper of the report print engine (mdlCrystal.vb): handle strings and
   the selected printer as BSTRs, and printer selection, all through crpe32.dll. BSTRs are what Mono
   marshals as UnmanagedType.BStr (UTF-16 after a 4-byte byte count, malloc'ed); Mono cannot marshal the
   AnsiBStr that a plain ByRef String of a Declare asks for. */
#include <iconv.h>
#include <stdint.h>
#include <stdlib.h>
#include <string.h>

typedef struct { short dmDriverVersion; int dmFields; short dmOrientation, rest[11]; } crDEVMODE;
#define DM_ORIENTATION 1

short PEGetHandleString(int h, char *buf, short len);
short PESelectPrinter(short job, char *driver, char *printer, char *port, short orient);
short PEGetSelectedPrinter(short job, int *dh, short *dl, int *ph, short *pl, int *oh, short *ol, short *orient);

static short tobstr(uint16_t **bstr, int h, short len)
{
	char *s = calloc(len > 0 ? len : 1, 1), *in = s, *out;
	short ok = len > 0 && PEGetHandleString(h, s, len);
	size_t n = strlen(s), inleft = n, outleft = 2 * n;
	uint32_t *p = calloc(1, 4 + 2 * n + 2);
	iconv_t cd = iconv_open("UTF-16LE", "UTF-8");
	out = (char *)(p + 1);
	iconv(cd, &in, &inleft, &out, &outleft);
	iconv_close(cd);
	p[0] = 2 * n - outleft;
	if (*bstr)
		free((uint32_t *)*bstr - 1);
	*bstr = (uint16_t *)(p + 1);
	free(s);
	return ok;
}

short crvbHandleToBStr(uint16_t **bstr, int h, short len) { return tobstr(bstr, h, len); }

short crPESelectPrinter(short job, char *driver, char *printer, char *port, crDEVMODE *mode)
{
	return PESelectPrinter(job, driver, printer, port, mode->dmFields & DM_ORIENTATION ? mode->dmOrientation : 0);
}

short crvbPEGetSelectedPrinter(short job, uint16_t **driver, uint16_t **printer, uint16_t **port, crDEVMODE *mode)
{
	int h[3];
	short l[3];
	if (!PEGetSelectedPrinter(job, &h[0], &l[0], &h[1], &l[1], &h[2], &l[2], &mode->dmOrientation))
		return 0;
	mode->dmFields = DM_ORIENTATION;
	return tobstr(driver, h[0], l[0]) & tobstr(printer, h[1], l[1]) & tobstr(port, h[2], l[2]);
}
