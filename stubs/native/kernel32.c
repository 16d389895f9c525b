/* Stand-in for kernel32 (libkernel32.so) LoadLibraryA/FreeLibrary, with which mdlCrystal.gf_LoadCrystalLibrary
   preloads the print engine: loads a shared library by path (backslashes read as '/') and hands out a small
   handle that fits the program's Integer; 0 when it cannot be loaded. */
#include <dlfcn.h>
#include <stdlib.h>
#include <string.h>

#define MAXLIBS 64
static void *libs[MAXLIBS];

int LoadLibraryA(char *name)
{
	char *p = strdup(name), *c;
	void *h;
	int i;

	for (c = p; *c; c++)
		if (*c == '\\')
			*c = '/';
	h = dlopen(p, RTLD_LAZY);
	free(p);
	for (i = 0; h && i < MAXLIBS; i++)
		if (!libs[i]) {
			libs[i] = h;
			return i + 1;
		}
	if (h)
		dlclose(h);
	return 0;
}

int FreeLibrary(int h)
{
	if (h < 1 || h > MAXLIBS || !libs[h - 1] || dlclose(libs[h - 1]))
		return 0;
	libs[h - 1] = NULL;
	return 1;
}
