/* Stand-in for crpe32.dll, the report print engine that mdlCrystal.vb drives. It keeps each print job's
   report, tables, formulas, selection and output, and PEStartPrintJob appends them as one plain-text record
   (ended by an empty line) to the file named by CRPE32_LOG, standard output when unset. It renders nothing.
   A report file is read as plain text lines "table <location>|<sublocation>", "formula <name>=<text>",
   "selection <text>" and "subreport <name>" (the lines after it belong to that subreport); an empty file is
   a report with none of them. Strings are handed out as handles (PEGetHandleString), lengths counting the
   terminating NUL. Counts are -1 and other calls 0 on failure, with PEGetErrorCode/PEGetErrorText telling why. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

#define MAXJOBS 64
#define MAXITEMS 64
#define NHANDLES 64
#define SECTION 1   /* the one section every report has; its subreports live there */

typedef struct { short StructSize; char Location[256], SubLocation[256], ConnectBuffer[512]; } PETableLocation;
typedef struct { short StructSize, StartPageN, stopPageN, nReportCopies, collation; char outputFileName[512]; } PEPrintOptions;
typedef struct { short StructSize; char name[128]; short NLinks, isOnDemand, external, reimportOption; } PESubreportInfo;
typedef struct { short StructSize, flags[15]; } PEWindowOptions;

enum { E_JOB = 501, E_ENGINE, E_INDEX, E_NAME, E_SIZE, E_OUTPUT, E_FILE, E_FULL, E_LOG };
static const char *errtext[] = { "No error.", "Invalid print job number.", "The print engine is not open.",
	"Index or handle out of range.", "No subreport of that name.", "Wrong structure size.",
	"No output destination has been chosen.", "Report file not found.", "Too many print jobs or report items.",
	"Cannot write the print record." };

typedef struct { char *a, *b, *c; } Item;   /* table: location, sublocation, connect; formula: name, text */
typedef struct {
	int used, parent, opened, ntab, nfrm, out;   /* out: 0 none, 1 printer, 2 window */
	char *file, *name, *sel, *title, *driver, *printer, *port;
	Item tab[MAXITEMS], frm[MAXITEMS];
	short err, copies, orient, haspo;
	int win[4];
	PEPrintOptions po;
	PEWindowOptions wo;
} Job;

static Job jobs[MAXJOBS];
static int engine, gerr, nexth;
static char *hstr[NHANDLES];
static int hid[NHANDLES];

static char *dup(const char *s) { return strdup(s ? s : ""); }
static void set(char **p, const char *s) { free(*p); *p = dup(s); }

static short fail(Job *j, int code)
{
	if (j)
		j->err = code;
	gerr = code;
	return 0;
}

static Job *J(short n)   /* an open job; clears the error of the last call */
{
	Job *j = n >= 1 && n <= MAXJOBS ? &jobs[n - 1] : NULL;
	gerr = 0;
	if (!j || !j->used || (j->parent && !j->opened))
		return fail(NULL, E_JOB), NULL;
	j->err = 0;
	return j;
}

static int handle(const char *s, short *len)
{
	int h = ++nexth, i = h % NHANDLES;
	set(&hstr[i], s);
	hid[i] = h;
	*len = strlen(hstr[i]) + 1;
	return h;
}

short PEGetHandleString(int h, char *buf, short len)
{
	int i = h > 0 ? h % NHANDLES : 0;
	if (h <= 0 || hid[i] != h || len < 1)
		return fail(NULL, E_INDEX);
	snprintf(buf, len, "%s", hstr[i]);
	hid[i] = 0;
	return 1;
}

static Job *newjob(int parent)
{
	for (int i = 0; i < MAXJOBS; i++)
		if (!jobs[i].used) {
			memset(&jobs[i], 0, sizeof(Job));
			jobs[i].used = 1;
			jobs[i].parent = parent;
			jobs[i].orient = 1;
			return &jobs[i];
		}
	return NULL;
}

static void freejob(Job *j)
{
	for (int i = 0; i < j->ntab; i++)
		free(j->tab[i].a), free(j->tab[i].b), free(j->tab[i].c);
	for (int i = 0; i < j->nfrm; i++)
		free(j->frm[i].a), free(j->frm[i].b);
	free(j->file), free(j->name), free(j->sel), free(j->title), free(j->driver), free(j->printer), free(j->port);
	j->used = 0;
}

static void closejob(Job *j)
{
	int n = j - jobs + 1;
	for (int i = 0; i < MAXJOBS; i++)
		if (jobs[i].used && jobs[i].parent == n)
			freejob(&jobs[i]);
	freejob(j);
}

static int load(Job *j, FILE *f)   /* reads the report's lines; 0 when the report has too many items */
{
	char line[4096], *v;
	Job *cur = j;
	while (fgets(line, sizeof line, f)) {
		line[strcspn(line, "\r\n")] = 0;
		if (!(v = strchr(line, ' ')))
			continue;
		*v++ = 0;
		if (!strcmp(line, "selection"))
			set(&cur->sel, v);
		else if (!strcmp(line, "subreport")) {
			if (!(cur = newjob(j - jobs + 1)))
				return 0;
			cur->name = dup(v);
		} else if (!strcmp(line, "table") && cur->ntab < MAXITEMS) {
			char *s = strchr(v, '|');
			if (s)
				*s++ = 0;
			cur->tab[cur->ntab++] = (Item){ dup(v), dup(s), dup("") };
		} else if (!strcmp(line, "formula") && cur->nfrm < MAXITEMS) {
			char *t = strchr(v, '=');
			if (t)
				*t++ = 0;
			cur->frm[cur->nfrm++] = (Item){ dup(v), dup(t), NULL };
		} else if (!strcmp(line, "table") || !strcmp(line, "formula"))
			return 0;
	}
	return 1;
}

short PEOpenEngine(void) { engine = 1; return 1; }

void PECloseEngine(void)
{
	for (int i = 0; i < MAXJOBS; i++)
		if (jobs[i].used)
			freejob(&jobs[i]);
	engine = 0;
}

short PECanCloseEngine(void)
{
	for (int i = 0; i < MAXJOBS; i++)
		if (jobs[i].used && !jobs[i].parent)
			return 0;
	return 1;
}

short PEOpenPrintJob(char *path)
{
	char *p = dup(path), *c;
	FILE *f;
	Job *j;
	int ok;
	gerr = 0;
	for (c = p; *c; c++)
		if (*c == '\\')
			*c = '/';
	f = engine ? fopen(p, "r") : NULL;
	free(p);
	if (!f)
		return fail(NULL, engine ? E_FILE : E_ENGINE);
	if (!(j = newjob(0)))
		return fclose(f), fail(NULL, E_FULL);
	j->file = dup(path);
	ok = load(j, f);
	fclose(f);
	if (!ok)
		return closejob(j), fail(NULL, E_FULL);
	return j - jobs + 1;
}

short PEClosePrintJob(short job)
{
	Job *j = J(job);
	if (!j)
		return 0;
	closejob(j);
	return 1;
}

short PEGetErrorCode(short job)
{
	return job >= 1 && job <= MAXJOBS && jobs[job - 1].used ? jobs[job - 1].err : gerr;
}

short PEGetErrorText(short job, int *h, short *len)
{
	int code = PEGetErrorCode(job);
	*h = handle(errtext[code ? code - 500 : 0], len);
	return 1;
}

short PESetPrintOptions(short job, PEPrintOptions *o)
{
	Job *j = J(job);
	if (!j || o->StructSize != sizeof *o)
		return j ? fail(j, E_SIZE) : 0;
	j->po = *o;
	j->haspo = 1;
	return 1;
}

short PEGetNTables(short job) { Job *j = J(job); return j ? j->ntab : -1; }

static Item *nth(Job *j, Item *items, int count, int n)
{
	if (!j || n < 0 || n >= count)
		return j ? fail(j, E_INDEX), NULL : NULL;
	return &items[n];
}

static Item *table(short job, short n, PETableLocation *loc)   /* the job's nth table, for a well-sized loc */
{
	Job *j = J(job);
	Item *t = nth(j, j ? j->tab : NULL, j ? j->ntab : 0, n);
	if (t && loc->StructSize != sizeof *loc)
		return fail(j, E_SIZE), NULL;
	return t;
}

short PEGetNthTableLocation(short job, short n, PETableLocation *loc)
{
	Item *t = table(job, n, loc);
	if (!t)
		return 0;
	snprintf(loc->Location, sizeof loc->Location, "%s", t->a);
	snprintf(loc->SubLocation, sizeof loc->SubLocation, "%s", t->b);
	snprintf(loc->ConnectBuffer, sizeof loc->ConnectBuffer, "%s", t->c);
	return 1;
}

short PESetNthTableLocation(short job, short n, PETableLocation *loc)
{
	Item *t = table(job, n, loc);
	if (!t)
		return 0;
	set(&t->a, loc->Location);
	set(&t->b, loc->SubLocation);
	set(&t->c, loc->ConnectBuffer);
	return 1;
}

short PESetFormula(short job, char *name, char *text)   /* a formula the report lacks is added */
{
	Job *j = J(job);
	int i = 0;
	while (j && i < j->nfrm && strcasecmp(j->frm[i].a, name))
		i++;
	if (!j || i == MAXITEMS)
		return j ? fail(j, E_FULL) : 0;
	if (i == j->nfrm)
		j->frm[j->nfrm++] = (Item){ dup(name), NULL, NULL };
	set(&j->frm[i].b, text);
	return 1;
}

short PEGetNFormulas(short job) { Job *j = J(job); return j ? j->nfrm : -1; }

short PEGetNthFormula(short job, short n, int *nameh, short *namelen, int *texth, short *textlen)
{
	Job *j = J(job);
	Item *f = nth(j, j ? j->frm : NULL, j ? j->nfrm : 0, n);
	if (!f)
		return 0;
	*nameh = handle(f->a, namelen);
	*texth = handle(f->b, textlen);
	return 1;
}

short PEGetSelectionFormula(short job, int *h, short *len)
{
	Job *j = J(job);
	if (!j)
		return 0;
	*h = handle(j->sel, len);
	return 1;
}

short PESetSelectionFormula(short job, char *text)
{
	Job *j = J(job);
	if (!j)
		return 0;
	set(&j->sel, text);
	return 1;
}

short PEGetNSections(short job) { return J(job) ? 1 : -1; }

short PEGetSectionCode(short job, short n)
{
	Job *j = J(job);
	return !j ? -1 : n == 1 ? SECTION : (fail(j, E_INDEX), -1);
}

static Job *child(Job *j, int n, const char *name)   /* the nth subreport of j, or the one named */
{
	for (int i = 0; j && i < MAXJOBS; i++)
		if (jobs[i].used && jobs[i].parent == j - jobs + 1 && (name ? !strcasecmp(jobs[i].name, name) : !n--))
			return &jobs[i];
	return NULL;
}

short PEGetNSubreportsInSection(short job, short section)
{
	Job *j = J(job);
	short n = 0;
	if (!j || section != SECTION)
		return j ? fail(j, E_INDEX), -1 : -1;
	while (child(j, n, NULL))
		n++;
	return n;
}

int PEGetNthSubreportInSection(short job, short section, short n)
{
	Job *j = J(job), *c = section == SECTION && n >= 0 ? child(j, n, NULL) : NULL;
	return c ? c - jobs + 1 : j ? fail(j, E_INDEX) : 0;
}

short PEGetSubreportInfo(short job, int sub, PESubreportInfo *info)
{
	Job *j = J(job);
	if (!j || sub < 1 || sub > MAXJOBS || !jobs[sub - 1].used || jobs[sub - 1].parent != job)
		return j ? fail(j, E_INDEX) : 0;
	if (info->StructSize != sizeof *info)
		return fail(j, E_SIZE);
	snprintf(info->name, sizeof info->name, "%s", jobs[sub - 1].name);
	info->NLinks = info->isOnDemand = info->external = info->reimportOption = 0;
	return 1;
}

short PEOpenSubreport(short parent, char *name)
{
	Job *j = J(parent), *c = child(j, 0, name);
	if (!c)
		return j ? fail(j, E_NAME) : 0;
	c->opened = 1;
	return c - jobs + 1;
}

short PESetWindowOptions(short job, PEWindowOptions *o)
{
	Job *j = J(job);
	if (!j || o->StructSize != sizeof *o)
		return j ? fail(j, E_SIZE) : 0;
	j->wo = *o;
	return 1;
}

short PEOutputToWindow(short job, char *title, int left, int top, int width, int height, int style, int parent)
{
	Job *j = J(job);
	if (!j)
		return 0;
	set(&j->title, title);
	j->win[0] = left, j->win[1] = top, j->win[2] = width, j->win[3] = height;
	j->out = 2;
	return 1;
}

short PEOutputToPrinter(short job, short copies)
{
	Job *j = J(job);
	if (!j)
		return 0;
	j->copies = copies;
	j->out = 1;
	return 1;
}

/* For crwrap32.dll: the printer the job prints to (empty names: the report's own) and its orientation. */
short PESelectPrinter(short job, char *driver, char *printer, char *port, short orient)
{
	Job *j = J(job);
	if (!j)
		return 0;
	set(&j->driver, driver), set(&j->printer, printer), set(&j->port, port);
	if (orient)
		j->orient = orient;
	return 1;
}

short PEGetSelectedPrinter(short job, int *dh, short *dl, int *ph, short *pl, int *oh, short *ol, short *orient)
{
	Job *j = J(job);
	if (!j)
		return 0;
	*dh = handle(j->driver, dl), *ph = handle(j->printer, pl), *oh = handle(j->port, ol);
	*orient = j->orient;
	return 1;
}

static void record(FILE *f, Job *j)
{
	fprintf(f, j->parent ? "subreport: %s\n" : "report: %s\n", j->parent ? j->name : j->file);
	for (int i = 0; i < j->ntab; i++)
		fprintf(f, "table: %s|%s|%s\n", j->tab[i].a, j->tab[i].b, j->tab[i].c);
	for (int i = 0; i < j->nfrm; i++)
		fprintf(f, "formula: %s=%s\n", j->frm[i].a, j->frm[i].b);
	if (j->sel && *j->sel)
		fprintf(f, "selection: %s\n", j->sel);
}

short PEStartPrintJob(short job, short wait)
{
	Job *j = J(job);
	const char *log = getenv("CRPE32_LOG");
	FILE *f;
	if (!j || !j->out)
		return j ? fail(j, E_OUTPUT) : 0;
	if (!(f = log && *log ? fopen(log, "a") : stdout))
		return fail(j, E_LOG);
	record(f, j);
	for (int n = 0; child(j, n, NULL); n++)
		record(f, child(j, n, NULL));
	if (j->printer)
		fprintf(f, "printer: %s|%s|%s orientation %d\n", j->driver, j->printer, j->port, j->orient);
	if (j->haspo)
		fprintf(f, "options: pages %d-%u, copies %d, collation %d\n", j->po.StartPageN,
			(unsigned short)j->po.stopPageN, j->po.nReportCopies, j->po.collation);
	if (j->out == 1)
		fprintf(f, "output: printer, copies %d\n\n", j->copies);
	else
		fprintf(f, "output: window \"%s\" %d,%d %dx%d\n\n", j->title, j->win[0], j->win[1], j->win[2], j->win[3]);
	return (f == stdout ? fflush(f) : fclose(f)) ? fail(j, E_LOG) : 1;
}
