/* Stand-in for BQTimeLock90.dll, the licence engine (001 clsTimeLockCheck, 003 clsLicense, 004 BQTimeLock
   and frmActivation). It accepts no key and stores nothing, and answers the time lock as an unregistered
   copy: 1200 + days left of a 30-day evaluation counted from the first check (date kept in
   $HOME/.BQTimeLock90), 1 once that is over or the date cannot be kept or read. */
#define _DEFAULT_SOURCE
#include <stdio.h>
#include <stdlib.h>
#include <time.h>

#define REFUSED 1   /* key invalid / not stored, as every caller reads it */
#define EVAL_DAYS 30

int IsRegKeyOK(char *key, char *co, char *prod, char *chars) { return REFUSED; }
int IsLicKeyOk(char *key, char *users, char *co, char *prod, char *chars) { return REFUSED; }
int IsLicnseKeyOk(char *key, char *co, char *prod, char *chars, char *conn) { return REFUSED; }
int gf_WriteRegKey(char *key, char *prod, char *chars) { return REFUSED; }
int RegisterEval(char *key, char *prod, char *chars) { return REFUSED; }

static long day(int y, int m, int d)
{
	struct tm t = { .tm_year = y - 1900, .tm_mon = m - 1, .tm_mday = d };
	return (long)(timegm(&t) / 86400);
}

int CheckTimeLockInternal(char *co, char *prod, char *chars, char *app, char *help, int helpId, int fromUserManag)
{
	const char *home = getenv("HOME");
	char path[4096];
	time_t now = time(NULL);
	struct tm t = *localtime(&now);
	long today = day(t.tm_year + 1900, t.tm_mon + 1, t.tm_mday), first = today, left;
	int y, m, d;
	FILE *f;

	if (!home || !*home)
		return 1;
	snprintf(path, sizeof path, "%s/.BQTimeLock90", home);
	if ((f = fopen(path, "r"))) {
		int n = fscanf(f, "%d-%d-%d", &y, &m, &d);
		fclose(f);
		if (n != 3)
			return 1;
		first = day(y, m, d);
	} else if (!(f = fopen(path, "w")) || fprintf(f, "%04d-%02d-%02d\n", t.tm_year + 1900, t.tm_mon + 1, t.tm_mday) < 0 || fclose(f)) {
		return 1;
	}
	left = EVAL_DAYS - (today - first);
	return left > 0 && left <= EVAL_DAYS ? 1200 + (int)left : 1;
}
