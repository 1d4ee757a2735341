/*
 * Stand-in for the Windows DLLs (kernel32, user32, shell32, advapi32, hhctrl.ocx) that the
 * program calls through Declare. Mono loads this library in their place through the dllmap
 * entries of daltavo.exe.config. Only the entry points the code calls are here, with the
 * signatures of its Declares (Integer = int, Long = long long, ByRef = pointer, String = char*).
 *
 * Build: gcc -shared -fPIC -O2 -o libwinapi.so winapi.c
 */
#define _GNU_SOURCE
#include <ctype.h>
#include <dirent.h>
#include <fnmatch.h>
#include <limits.h>
#include <pwd.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <sys/sysinfo.h>
#include <sys/wait.h>
#include <time.h>
#include <unistd.h>

#define ERROR_FILE_NOT_FOUND 2
#define S(s) ((s) ? (s) : "")

#include <stdarg.h>
/* Each call that opens, runs or shows something prints one line to standard error, and also
 * appends it to the file WINAPI_STANDIN_LOG names, where that is set (the tests read it). */
static void report(const char *fmt, ...)
{
	va_list ap;
	const char *log = getenv("WINAPI_STANDIN_LOG");
	va_start(ap, fmt);
	vfprintf(stderr, fmt, ap);
	va_end(ap);
	if (log && *log) {
		FILE *f = fopen(log, "a");
		if (f) {
			va_start(ap, fmt);
			vfprintf(f, fmt, ap);
			va_end(ap);
			fclose(f);
		}
	}
}

/* ---- helpers ---- */

/* Windows path to a Unix one: backslashes become slashes, a drive letter is dropped, and a
 * component that does not exist as written is looked up case-insensitively in its folder. */
static void unixpath(const char *in, char *out, size_t n)
{
	char tmp[PATH_MAX], *c, *save;
	size_t len;

	snprintf(tmp, sizeof tmp, "%s", S(in));
	for (c = tmp; *c; c++)
		if (*c == '\\')
			*c = '/';
	c = tmp;
	if (isalpha((unsigned char)c[0]) && c[1] == ':')
		c += 2;
	snprintf(out, n, "%s", *c == '/' ? "/" : "");
	for (c = strtok_r(c, "/", &save); c; c = strtok_r(NULL, "/", &save)) {
		struct stat st;
		DIR *d;
		struct dirent *e;
		const char *name = c;

		len = strlen(out);
		snprintf(out + len, n - len, "%s%s", len && out[len - 1] != '/' ? "/" : "", c);
		if (lstat(out, &st) == 0)
			continue;
		out[len] = 0;
		d = opendir(len ? out : ".");
		while (d && (e = readdir(d)))
			if (strcasecmp(e->d_name, c) == 0) {
				name = e->d_name;
				break;
			}
		snprintf(out + len, n - len, "%s%s", len && out[len - 1] != '/' ? "/" : "", name);
		if (d)
			closedir(d);
	}
}

/* The whole file as a string, or NULL when it cannot be read. */
static char *slurp(const char *path)
{
	FILE *f = fopen(path, "rb");
	char *buf;
	long len;

	if (!f)
		return NULL;
	fseek(f, 0, SEEK_END);
	len = ftell(f);
	rewind(f);
	buf = malloc(len + 1);
	len = fread(buf, 1, len, f);
	buf[len] = 0;
	fclose(f);
	return buf;
}

/* Blanks (and the CR of a CRLF line) cut off both ends, in place. */
static char *trim(char *s)
{
	char *e;

	while (isspace((unsigned char)*s))
		s++;
	e = s + strlen(s);
	while (e > s && isspace((unsigned char)e[-1]))
		*--e = 0;
	return s;
}

/* Whether the line (a copy, trimmed) is a section header, and its name in *name. */
static int header(char *s, char **name)
{
	char *e = strchr(s, ']');

	if (*s != '[' || !e)
		return 0;
	*e = 0;
	*name = trim(s + 1);
	return 1;
}

/* Whether the trimmed line is "key=..." for this key; *value gets the trimmed value. */
static int keyline(char *s, const char *key, char **value)
{
	char *eq = strchr(s, '=');
	char k[1024];

	if (!eq || !key)
		return 0;
	*eq = 0;
	snprintf(k, sizeof k, "%s", key);
	if (strcasecmp(trim(s), trim(k)) != 0)
		return 0;
	*value = trim(eq + 1);
	return 1;
}

static int on_path(const char *name)
{
	char path[PATH_MAX], dirs[4096], *d, *save;

	snprintf(dirs, sizeof dirs, "%s", S(getenv("PATH")));
	for (d = strtok_r(dirs, ":", &save); d; d = strtok_r(NULL, ":", &save)) {
		snprintf(path, sizeof path, "%s/%s", d, name);
		if (access(path, X_OK) == 0)
			return 1;
	}
	return 0;
}

/* Starts argv in the background (double fork, so no child is left to reap). */
static void run_bg(char *const argv[])
{
	pid_t pid = fork();

	if (pid == 0) {
		if (fork() == 0) {
			setsid();
			execvp(argv[0], argv);
			_exit(127);
		}
		_exit(0);
	}
	if (pid > 0)
		waitpid(pid, NULL, 0);
}

/* Runs a program with its argument string split into words by /bin/sh. */
static void run_program(const char *prog, const char *args)
{
	char *argv[] = { "/bin/sh", "-c", "exec \"$0\" $1", (char *)prog, (char *)S(args), NULL };

	run_bg(argv);
}

/* ---- kernel32 ---- */

int GetTickCount(void)
{
	struct timespec ts;

	clock_gettime(CLOCK_BOOTTIME, &ts);
	return (int)(uint32_t)(ts.tv_sec * 1000ULL + ts.tv_nsec / 1000000);
}

int GetPrivateProfileStringA(const char *app, const char *key, const char *def, char *buf, int size, const char *file)
{
	char path[PATH_MAX], dflt[1024], *text, *line, *save, *name, *value;
	const char *result;
	int insec = 0, n;

	if (!buf || size <= 0)
		return 0;
	snprintf(dflt, sizeof dflt, "%s", S(def));
	result = trim(dflt);
	unixpath(file, path, sizeof path);
	text = slurp(path);
	if (text && app)
		for (line = strtok_r(text, "\n", &save); line; line = strtok_r(NULL, "\n", &save)) {
			char *s = trim(line);

			if (header(s, &name))
				insec = strcasecmp(name, app) == 0;
			else if (insec && keyline(s, key, &value)) {
				n = strlen(value);
				if (n >= 2 && (value[0] == '"' || value[0] == '\'') && value[n - 1] == value[0]) {
					value[n - 1] = 0;
					value++;
				}
				result = value;
				break;
			}
		}
	n = strlen(result);
	if (n > size - 1)
		n = size - 1;
	memcpy(buf, result, n);
	buf[n] = 0;
	free(text);
	return n;
}

/* Sets key=value in the section (a NULL value deletes the key, a NULL key the section),
 * creating the section and the file when missing. */
int WritePrivateProfileStringA(const char *app, const char *key, const char *val, const char *file)
{
	char path[PATH_MAX], copy[4096], *text, *out, *p, *nl, *name, *value;
	size_t len, olen = 0, ins = 0, add;
	int insec = 0, seen = 0, done = 0;
	FILE *f;

	if (!app)
		return 0;
	unixpath(file, path, sizeof path);
	text = slurp(path);
	len = text ? strlen(text) : 0;
	add = strlen(app) + strlen(S(key)) + strlen(S(val)) + 16;
	out = malloc(len + add);
	for (p = text; p && *p; p = nl) {
		nl = strchr(p, '\n');
		nl = nl ? nl + 1 : p + strlen(p);
		snprintf(copy, sizeof copy, "%.*s", (int)(nl - p), p);
		if (header(trim(copy), &name)) {
			insec = strcasecmp(name, app) == 0;
			if (insec && !key)
				continue;
			memcpy(out + olen, p, nl - p);
			olen += nl - p;
			if (insec && !seen) {
				seen = 1;
				ins = olen;
			}
			continue;
		}
		if (insec && !key)
			continue;
		if (insec && !done && keyline(copy, key, &value)) {
			done = 1;
			if (val) {
				olen += sprintf(out + olen, "%s=%s\r\n", key, val);
				ins = olen;
			}
			continue;
		}
		memcpy(out + olen, p, nl - p);
		olen += nl - p;
		snprintf(copy, sizeof copy, "%.*s", (int)(nl - p), p);
		if (insec && *trim(copy))
			ins = olen;
	}
	if (key && val && !done) {
		if (seen) {
			char *line = malloc(add);
			int n = sprintf(line, "%s%s=%s\r\n", ins > 0 && out[ins - 1] != '\n' ? "\r\n" : "", key, val);

			memmove(out + ins + n, out + ins, olen - ins);
			memcpy(out + ins, line, n);
			olen += n;
			free(line);
		} else
			olen += sprintf(out + olen, "%s[%s]\r\n%s=%s\r\n", olen && out[olen - 1] != '\n' ? "\r\n" : "", app, key, val);
	}
	f = fopen(path, "wb");
	if (f) {
		fwrite(out, 1, olen, f);
		fclose(f);
	}
	free(text);
	free(out);
	return f != NULL;
}

typedef struct {
	uint32_t dwFileAttributes;
	uint32_t ftCreationTime[2], ftLastAccessTime[2], ftLastWriteTime[2];
	uint32_t nFileSizeHigh, nFileSizeLow, dwReserved0, dwReserved1;
	char cFileName[260];
	char cAlternateFileName[14];
} WIN32_FIND_DATAA;

static void filetime(uint32_t ft[2], struct timespec t)
{
	uint64_t v = ((uint64_t)t.tv_sec + 11644473600ULL) * 10000000ULL + t.tv_nsec / 100;

	ft[0] = (uint32_t)v;
	ft[1] = (uint32_t)(v >> 32);
}

/* The first entry matching the pattern (wildcards in the last component, any case), or -1.
 * There is no FindNextFile in the code, so the handle carries no state and FindClose has
 * nothing to free. */
int FindFirstFileA(const char *pattern, WIN32_FIND_DATAA *fd)
{
	char path[PATH_MAX], dir[PATH_MAX], full[PATH_MAX * 2], *slash, *pat;
	struct dirent *e;
	struct stat st;
	DIR *d;

	unixpath(pattern, path, sizeof path);
	slash = strrchr(path, '/');
	pat = slash ? slash + 1 : path;
	snprintf(dir, sizeof dir, "%.*s", slash ? (int)(slash == path ? 1 : slash - path) : 1, slash ? path : ".");
	d = opendir(dir);
	while (d && (e = readdir(d))) {
		if (fnmatch(pat, e->d_name, FNM_CASEFOLD | FNM_NOESCAPE) != 0)
			continue;
		snprintf(full, sizeof full, "%s/%s", dir, e->d_name);
		if (stat(full, &st) != 0)
			continue;
		memset(fd, 0, sizeof *fd);
		fd->dwFileAttributes = S_ISDIR(st.st_mode) ? 0x10 : 0;
		if (access(full, W_OK) != 0)
			fd->dwFileAttributes |= 0x1;
		if (!fd->dwFileAttributes)
			fd->dwFileAttributes = 0x80;
		filetime(fd->ftCreationTime, st.st_ctim);
		filetime(fd->ftLastAccessTime, st.st_atim);
		filetime(fd->ftLastWriteTime, st.st_mtim);
		fd->nFileSizeHigh = (uint32_t)((uint64_t)st.st_size >> 32);
		fd->nFileSizeLow = (uint32_t)st.st_size;
		snprintf(fd->cFileName, sizeof fd->cFileName, "%s", e->d_name);
		closedir(d);
		return 1;
	}
	if (d)
		closedir(d);
	return -1;
}

int FindClose(int h)
{
	return 1;
}

/* Runs the program named first on the command line, if it exists; > 31 means started. */
int WinExec(const char *cmdline, int show)
{
	char prog[PATH_MAX], path[PATH_MAX];
	const char *p = S(cmdline), *end;

	report("WinExec: %s\n", p);
	while (*p == ' ')
		p++;
	if (*p == '"') {
		end = strchr(++p, '"');
		end = end ? end : p + strlen(p);
	} else
		end = p + strcspn(p, " ");
	snprintf(prog, sizeof prog, "%.*s", (int)(end - p), p);
	if (*end == '"')
		end++;
	unixpath(prog, path, sizeof path);
	if (access(path, X_OK) != 0 && (strchr(path, '/') || !on_path(path)))
		return ERROR_FILE_NOT_FOUND;
	run_program(path, end);
	return 33;
}

typedef struct {
	uint32_t dwLength, dwMemoryLoad, dwTotalPhys, dwAvailPhys;
	uint32_t dwTotalPageFile, dwAvailPageFile, dwTotalVirtual, dwAvailVirtual;
} MEMORYSTATUS;

static uint32_t cap(uint64_t v)
{
	return v > 0xFFFFFFFFULL ? 0xFFFFFFFFU : (uint32_t)v;
}

/* Real memory figures; byte counts above 4 GB read as 0xFFFFFFFF, as on Windows. No 2 GB
 * user address space exists here, so the virtual fields stay 0. */
void GlobalMemoryStatus(MEMORYSTATUS *ms)
{
	struct sysinfo si;

	memset(ms, 0, sizeof *ms);
	ms->dwLength = sizeof *ms;
	if (sysinfo(&si) != 0 || !si.totalram)
		return;
	ms->dwMemoryLoad = (uint32_t)(100 - (uint64_t)si.freeram * 100 / si.totalram);
	ms->dwTotalPhys = cap((uint64_t)si.totalram * si.mem_unit);
	ms->dwAvailPhys = cap((uint64_t)si.freeram * si.mem_unit);
	ms->dwTotalPageFile = cap(((uint64_t)si.totalram + si.totalswap) * si.mem_unit);
	ms->dwAvailPageFile = cap(((uint64_t)si.freeram + si.freeswap) * si.mem_unit);
}

/* The language of LANG (LC_ALL, LC_MESSAGES first) as a LANGID with the default sublanguage. */
short GetUserDefaultLangID(void)
{
	static const struct { const char *code; int id; } langs[] = {
		{ "en", 0x09 }, { "es", 0x0A }, { "de", 0x07 }, { "fr", 0x0C }, { "it", 0x10 }, { "pt", 0x16 },
	};
	const char *l = getenv("LC_ALL");
	size_t i;

	if (!l || !*l)
		l = getenv("LC_MESSAGES");
	if (!l || !*l)
		l = getenv("LANG");
	for (i = 0; l && i < sizeof langs / sizeof langs[0]; i++)
		if (strncmp(l, langs[i].code, 2) == 0)
			return 0x400 | langs[i].id;
	return 0x409;
}

int GetSystemDefaultLCID(void)
{
	return GetUserDefaultLangID();
}

/* ---- user32: there are no Windows windows here, so window calls give neutral answers ---- */

/* Windows keeps swapped mouse buttons for the user across runs; here the file
 * ~/.winapi-standin-swapped exists while they are swapped. */
static char *swap_file(char *path, size_t n)
{
	snprintf(path, n, "%s/.winapi-standin-swapped", S(getenv("HOME")));
	return path;
}

int GetSystemMetrics(int index)
{
	char path[PATH_MAX];

	return index == 23 && access(swap_file(path, sizeof path), F_OK) == 0; /* SM_SWAPBUTTON */
}

int SwapMouseButton(int swap)
{
	char path[PATH_MAX];
	int before = GetSystemMetrics(23);
	FILE *f;

	report("SwapMouseButton: %d\n", swap);
	swap_file(path, sizeof path);
	if (!swap)
		unlink(path);
	else if ((f = fopen(path, "w")))
		fclose(f);
	return before;
}

int GetForegroundWindow(void)
{
	return 0;
}

int GetWindowTextLengthA(int hwnd)
{
	return 0;
}

int GetWindowTextA(int hwnd, char *buf, int cch)
{
	if (buf && cch > 0)
		buf[0] = 0;
	return 0;
}

int SetWindowPos(int hwnd, int after, int x, int y, int cx, int cy, int flags)
{
	return 1;
}

int SetActiveWindow(int hwnd)
{
	return 0;
}

int SetForegroundWindow(int hwnd)
{
	return 1;
}

int BringWindowToTop(int hwnd)
{
	return 1;
}

/* ---- shell32 ---- */

/* URLs, folders and documents go to xdg-open, programs are run; > 32 means success. */
int ShellExecuteA(int hwnd, const char *op, const char *file, const char *params, const char *dir, int show)
{
	char path[PATH_MAX];
	struct stat st;

	report("ShellExecute: %s %s %s\n", S(op), S(file), S(params));
	if (!file || !*file)
		return ERROR_FILE_NOT_FOUND;
	if (strstr(file, "://") || strncasecmp(file, "mailto:", 7) == 0)
		snprintf(path, sizeof path, "%s", file);
	else {
		unixpath(file, path, sizeof path);
		if (stat(path, &st) != 0)
			return ERROR_FILE_NOT_FOUND;
		if (S_ISREG(st.st_mode) && access(path, X_OK) == 0) {
			run_program(path, params);
			return 42;
		}
	}
	if (on_path("xdg-open")) {
		char *argv[] = { "xdg-open", path, NULL };

		run_bg(argv);
	}
	return 42;
}

/* ---- advapi32: there is no registry, so no key is ever found ---- */

int RegOpenKeyExA(int hkey, const char *subkey, int options, int sam, int *result)
{
	if (result)
		*result = 0;
	return ERROR_FILE_NOT_FOUND;
}

int RegCloseKey(int hkey)
{
	return 0;
}

int RegEnumValueA(int hkey, int index, char *name, int *namelen, int reserved, int *type, unsigned char *data, int *datalen)
{
	return ERROR_FILE_NOT_FOUND;
}

int GetUserNameA(char *buf, int *size)
{
	struct passwd *pw = getpwuid(getuid());
	const char *name = pw ? pw->pw_name : S(getenv("USER"));
	int n = strlen(name) + 1;

	if (!buf || *size < n) {
		*size = n;
		return 0;
	}
	memcpy(buf, name, n);
	*size = n;
	return 1;
}

/* ---- hhctrl.ocx ---- */

int HtmlHelpA(int hwnd, const char *file, int command, int data)
{
	report("HtmlHelp: %s %d %d\n", S(file), command, data);
	return 0;
}
