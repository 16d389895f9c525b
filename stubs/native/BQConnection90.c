/* Stand-in for BQConnection90.dll GetDBConnectString (mdlBQHRGlobalProcedures.gp_getBQDBParams), which finds
   the sister payroll product's datafile. Here that is the file named by BQ90_DATAFILE: the caller's
   buffers (Space(255), their length is their room) get a Jet connection string for it, its folder and the
   provider, padded with spaces as Mono hands the whole buffer back, and 0 comes back; non-zero with blank
   buffers when the variable is unset, the file missing or a value too long. */
#include <limits.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>

int GetDBConnectString(char *title, char *appPath, char *conn, char *dir, char *err, char *provider)
{
	char *buf[] = { conn, dir, err, provider }, file[PATH_MAX], cs[PATH_MAX + 64], *slash;
	const char *val[4] = { cs, file, "", "JET" }, *v = getenv("BQ90_DATAFILE");
	size_t room[4];
	int i, ok;
	struct stat st;

	for (i = 0; i < 4; i++)
		room[i] = buf[i] ? strlen(buf[i]) : 0;
	ok = v && *v && realpath(v, file) && !stat(file, &st) && S_ISREG(st.st_mode);
	if (ok) {
		snprintf(cs, sizeof cs, "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=%s", file);
		slash = strrchr(file, '/');
		slash[slash == file] = 0;   /* the folder; "/" for a file at the root */
	}
	for (i = 0; ok && i < 4; i++)
		ok = strlen(val[i]) <= room[i];
	for (i = 0; i < 4; i++) {
		memset(buf[i], ' ', room[i]);
		if (ok)
			memcpy(buf[i], val[i], strlen(val[i]));
	}
	return !ok;
}
