/*
 * Stand-in for the Windows libraries (kernel32.dll, user32.dll, shell32.dll, gdi32.dll) that
 * 003_TelraTo/src binds with Declare and DllImport, for running TelraTo.exe under Mono on Linux.
 * TelraTo's App.config (TelraTo.exe.config) maps those libraries here with <dllmap>.
 * Built by TelraTo.vbproj: gcc -shared -fPIC -o libwin32stub.so win32_stub.c -lpthread -ldl
 *
 * - kernel32: events, waitable timers and process handles behind small integer handles (the
 *   VB declarations hold handles in Int32), the waits on them, GetLastError, and Beep. The
 *   speaker is a device: Beep writes the tone to the log and lasts its duration.
 * - shell32: ShellExecuteExA starts the program (a .exe under the running mono). There is no
 *   elevation here: the "runas" verb runs it as the same user.
 * - user32: there is no Win32 window manager under Mono. FindWindowA finds no window,
 *   SetWindowPos, ShowWindow and EnableMenuItem do nothing and report success, MessageBoxA
 *   writes its caption and text to the log and answers with the box's first button, and
 *   MessageBeep (the sound of stubs/native/Beep.vb) writes the sound to the log.
 *   The clipboard keeps the last handle given to it, in this process only.
 * - gdi32: CopyEnhMetaFileA hands out a handle that stands for the copy of a metafile (nothing
 *   is drawn or pasted from it); DeleteEnhMetaFile releases it.
 *
 * The log is stderr, or the file named by the environment variable WIN32STUB_LOG (appended).
 * Strings are the ANSI (under Mono, UTF-8) forms; the structure layouts are those of the VB
 * declarations as Mono marshals them on 64-bit.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <fcntl.h>
#include <pthread.h>
#include <signal.h>
#include <spawn.h>
#include <stdarg.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/wait.h>
#include <time.h>
#include <unistd.h>

extern char **environ;

#define WAIT_OBJECT_0            0u
#define WAIT_TIMEOUT             258u
#define WAIT_FAILED              0xFFFFFFFFu
#define INFINITE                 0xFFFFFFFFu
#define STILL_ACTIVE             259
#define MAXIMUM_WAIT_OBJECTS     64

#define ERROR_FILE_NOT_FOUND     2
#define ERROR_INVALID_HANDLE     6
#define ERROR_NOT_ENOUGH_MEMORY  8
#define ERROR_INVALID_PARAMETER  87
#define ERROR_CLIPBOARD_NOT_OPEN 1418
#define ERROR_NO_ASSOCIATION     1155

static __thread int last_error;

int GetLastError(void) { return last_error; }
void SetLastError(int e) { last_error = e; }

/* ---- log ---- */

static void stub_log(const char *fmt, ...)
{
	const char *path = getenv("WIN32STUB_LOG");
	FILE *f = (path && *path) ? fopen(path, "a") : NULL;
	va_list ap;
	va_start(ap, fmt);
	vfprintf(f ? f : stderr, fmt, ap);
	va_end(ap);
	fputc('\n', f ? f : stderr);
	if (f)
		fclose(f);
	else
		fflush(stderr);
}

/* ---- handles: events, waitable timers, processes, metafile copies ---- */

enum { H_FREE, H_EVENT, H_TIMER, H_PROCESS, H_EMF };

typedef struct {
	int type;
	int manual;             /* event/timer: manual reset */
	int signaled;
	/* timer */
	int active;
	long long due;          /* monotonic ms */
	int period;             /* ms */
	/* process */
	pid_t pid;
	int reaped;
	int exit_code;
	char *exit_file;        /* where the child writes Main's full exit code */
	/* metafile copy */
	void *emf_src;
} Obj;

#define MAX_HANDLES 1024
static Obj objs[MAX_HANDLES];
static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;
static pthread_cond_t changed;
static pthread_once_t once = PTHREAD_ONCE_INIT;

static void init_cond(void)
{
	pthread_condattr_t a;
	pthread_condattr_init(&a);
	pthread_condattr_setclock(&a, CLOCK_MONOTONIC);
	pthread_cond_init(&changed, &a);
	pthread_condattr_destroy(&a);
}

static long long now_ms(void)
{
	struct timespec t;
	clock_gettime(CLOCK_MONOTONIC, &t);
	return (long long)t.tv_sec * 1000 + t.tv_nsec / 1000000;
}

/* Handles are 4, 8, 12 ... as Windows hands them out; 0 is never a handle. */
static int new_handle(int type)
{
	pthread_once(&once, init_cond);
	for (int i = 0; i < MAX_HANDLES; i++)
		if (objs[i].type == H_FREE) {
			memset(&objs[i], 0, sizeof objs[i]);
			objs[i].type = type;
			return (i + 1) * 4;
		}
	last_error = ERROR_NOT_ENOUGH_MEMORY;
	return 0;
}

static Obj *obj_of(intptr_t h, int type)
{
	if (h <= 0 || h % 4 || h / 4 > MAX_HANDLES)
		return NULL;
	Obj *o = &objs[h / 4 - 1];
	if (o->type == H_FREE || (type && o->type != type))
		return NULL;
	return o;
}

/* A timer that is due becomes signalled; a periodic one is due again a period later. */
static void update_timer(Obj *o, long long now)
{
	if (o->type != H_TIMER || !o->active || o->due > now)
		return;
	o->signaled = 1;
	if (o->period > 0)
		while (o->due <= now)
			o->due += o->period;
	else
		o->active = 0;
}

/* A process is signalled once it has ended; its full exit code (Main's return value, which
 * the 8 bits of a POSIX status cannot hold) comes from the file its stand-in wrote at exit. */
static void update_process(Obj *o)
{
	int st;
	if (o->type != H_PROCESS || o->reaped)
		return;
	pid_t r;
	do r = waitpid(o->pid, &st, WNOHANG); while (r < 0 && errno == EINTR);
	if (r == 0)
		return;
	o->reaped = 1;
	o->signaled = 1;
	if (r < 0)
		o->exit_code = 1;
	else if (WIFEXITED(st))
		o->exit_code = WEXITSTATUS(st);
	else
		o->exit_code = 128 + WTERMSIG(st);
	if (o->exit_file) {
		FILE *f = fopen(o->exit_file, "r");
		int full;
		/* trusted when it agrees with the status, or when someone else reaped the child */
		if (f) {
			if (fscanf(f, "%d", &full) == 1 && (r < 0 || (WIFEXITED(st) && (full & 0xFF) == WEXITSTATUS(st))))
				o->exit_code = full;
			fclose(f);
		}
		unlink(o->exit_file);
		free(o->exit_file);
		o->exit_file = NULL;
	}
}

static int is_signaled(Obj *o, long long now)
{
	update_timer(o, now);
	update_process(o);
	return o->signaled;
}

static void consume(Obj *o)
{
	if ((o->type == H_EVENT || o->type == H_TIMER) && !o->manual)
		o->signaled = 0;
}

static unsigned int wait_handles(unsigned int n, const int32_t *handles, int all, unsigned int ms)
{
	Obj *o[MAXIMUM_WAIT_OBJECTS];
	if (n == 0 || n > MAXIMUM_WAIT_OBJECTS || handles == NULL) {
		last_error = ERROR_INVALID_PARAMETER;
		return WAIT_FAILED;
	}
	pthread_once(&once, init_cond);
	pthread_mutex_lock(&lock);
	for (unsigned int i = 0; i < n; i++)
		if (!(o[i] = obj_of(handles[i], 0)) || o[i]->type == H_EMF) {
			pthread_mutex_unlock(&lock);
			last_error = ERROR_INVALID_HANDLE;
			return WAIT_FAILED;
		}
	long long end = ms == INFINITE ? -1 : now_ms() + ms;
	for (;;) {
		long long now = now_ms(), wake = end;
		unsigned int ready = 0, first = n;
		int polling = 0;
		for (unsigned int i = 0; i < n; i++) {
			if (is_signaled(o[i], now)) {
				ready++;
				if (first == n)
					first = i;
			}
			if (o[i]->type == H_TIMER && o[i]->active && (wake < 0 || o[i]->due < wake))
				wake = o[i]->due;
			if (o[i]->type == H_PROCESS && !o[i]->reaped)
				polling = 1;
		}
		if (all ? ready == n : ready > 0) {
			if (all)
				for (unsigned int i = 0; i < n; i++)
					consume(o[i]);
			else
				consume(o[first]);
			pthread_mutex_unlock(&lock);
			return WAIT_OBJECT_0 + (all ? 0 : first);
		}
		if (end >= 0 && now >= end) {
			pthread_mutex_unlock(&lock);
			return WAIT_TIMEOUT;
		}
		if (polling && (wake < 0 || wake > now + 20))
			wake = now + 20;          /* a process's end is not signalled: look again soon */
		if (wake < 0) {
			pthread_cond_wait(&changed, &lock);
		} else {
			struct timespec t = { wake / 1000, (wake % 1000) * 1000000 };
			pthread_cond_timedwait(&changed, &lock, &t);
		}
	}
}

unsigned int WaitForMultipleObjects(unsigned int n, const int32_t *handles, int all, unsigned int ms)
{
	return wait_handles(n, handles, all, ms);
}

unsigned int WaitForSingleObject(int32_t h, unsigned int ms)
{
	return wait_handles(1, &h, 0, ms);
}

/* Events and timers are unnamed here: a name does not share the object between processes. */
int CreateEventA(void *attributes, int manual, int initial, const char *name)
{
	(void)attributes; (void)name;
	pthread_mutex_lock(&lock);
	int h = new_handle(H_EVENT);
	if (h) {
		objs[h / 4 - 1].manual = manual;
		objs[h / 4 - 1].signaled = initial;
	}
	pthread_mutex_unlock(&lock);
	return h;
}

static int set_event(int h, int value)
{
	pthread_mutex_lock(&lock);
	Obj *o = obj_of(h, H_EVENT);
	if (o) {
		o->signaled = value;
		pthread_cond_broadcast(&changed);
	}
	pthread_mutex_unlock(&lock);
	if (!o)
		last_error = ERROR_INVALID_HANDLE;
	return o != NULL;
}

int SetEvent(int h) { return set_event(h, 1); }
int ResetEvent(int h) { return set_event(h, 0); }

int CreateWaitableTimerA(void *attributes, int manual, const char *name)
{
	(void)attributes; (void)name;
	pthread_mutex_lock(&lock);
	int h = new_handle(H_TIMER);
	if (h)
		objs[h / 4 - 1].manual = manual;
	pthread_mutex_unlock(&lock);
	return h;
}

/* due: negative is relative, in 100 ns units; positive is an absolute FILETIME (UTC, 100 ns
 * since 1601). No completion routine is called. */
int SetWaitableTimer(int h, const long long *due, int period, intptr_t routine, intptr_t arg, int resume)
{
	(void)routine; (void)arg; (void)resume;
	if (due == NULL || period < 0) {
		last_error = ERROR_INVALID_PARAMETER;
		return 0;
	}
	long long now = now_ms(), at;
	if (*due < 0) {
		at = now + (-*due) / 10000;
	} else {
		struct timespec t;
		clock_gettime(CLOCK_REALTIME, &t);
		long long unix_ms = (*due - 116444736000000000LL) / 10000;
		at = now + unix_ms - ((long long)t.tv_sec * 1000 + t.tv_nsec / 1000000);
	}
	pthread_mutex_lock(&lock);
	Obj *o = obj_of(h, H_TIMER);
	if (o) {
		o->signaled = 0;
		o->active = 1;
		o->due = at;
		o->period = period;
		pthread_cond_broadcast(&changed);
	}
	pthread_mutex_unlock(&lock);
	if (!o)
		last_error = ERROR_INVALID_HANDLE;
	return o != NULL;
}

int CancelWaitableTimer(int h)
{
	pthread_mutex_lock(&lock);
	Obj *o = obj_of(h, H_TIMER);
	if (o)
		o->active = 0;
	pthread_mutex_unlock(&lock);
	if (!o)
		last_error = ERROR_INVALID_HANDLE;
	return o != NULL;
}

int GetExitCodeProcess(int h, int *code)
{
	pthread_mutex_lock(&lock);
	Obj *o = obj_of(h, H_PROCESS);
	if (o && code) {
		update_process(o);
		*code = o->reaped ? o->exit_code : STILL_ACTIVE;
	}
	pthread_mutex_unlock(&lock);
	if (!o || !code)
		last_error = ERROR_INVALID_HANDLE;
	return o && code;
}

static void *reap(void *pid)
{
	while (waitpid((pid_t)(intptr_t)pid, NULL, 0) < 0 && errno == EINTR)
		;
	return NULL;
}

static void reap_later(pid_t pid)
{
	pthread_t t;
	if (pthread_create(&t, NULL, reap, (void *)(intptr_t)pid) == 0)
		pthread_detach(t);
}

int CloseHandle(int h)
{
	pthread_mutex_lock(&lock);
	Obj *o = obj_of(h, 0);
	if (o) {
		if (o->type == H_PROCESS) {
			update_process(o);
			if (!o->reaped)
				reap_later(o->pid);
			if (o->exit_file) {
				unlink(o->exit_file);
				free(o->exit_file);
			}
		}
		o->type = H_FREE;
	}
	pthread_mutex_unlock(&lock);
	if (!o)
		last_error = ERROR_INVALID_HANDLE;
	return o != NULL;
}

/* The speaker: the tone goes to the log, and the call lasts the tone's duration. */
int Beep(unsigned int freq, unsigned int duration)
{
	if (freq < 37 || freq > 32767) {
		last_error = ERROR_INVALID_PARAMETER;
		return 0;
	}
	stub_log("Beep: %u Hz, %u ms", freq, duration);
	usleep((useconds_t)duration * 1000);
	return 1;
}

/* ---- shell32 ---- */

/* SHELLEXECUTEINFO of FormMain.7.vb: Int32 handles, LPStr strings. */
typedef struct {
	int32_t cbSize, fMask, hwnd;
	const char *lpVerb, *lpFile, *lpParameters, *lpDirectory;
	int32_t nShow, hInstApp, lpIDList;
	const char *lpClass;
	int32_t hkeyClass, dwHotKey, hIcon, hProcess;
} SHELLEXECUTEINFO32;

#define SEE_MASK_NOCLOSEPROCESS 0x40
#define SE_ERR_FNF              2
#define SE_ERR_NOASSOC          31

static int ends_with_exe(const char *s)
{
	size_t n = strlen(s);
	return n > 4 && strcasecmp(s + n - 4, ".exe") == 0;
}

/* Splits the parameters at blanks; double quotes group. */
static int split_args(const char *s, char **argv, int max, char *buf)
{
	int n = 0;
	while (s && *s && n < max) {
		while (*s == ' ' || *s == '\t')
			s++;
		if (!*s)
			break;
		argv[n++] = buf;
		int q = 0;
		while (*s && (q || (*s != ' ' && *s != '\t'))) {
			if (*s == '"')
				q = !q;
			else
				*buf++ = *s;
			s++;
		}
		*buf++ = 0;
	}
	return n;
}

/* The started program gets this library preloaded and a file to write its exit code to
 * (see report_exit_code below). */
static char **child_env(const char *exit_file)
{
	Dl_info info;
	int n = 0;
	const char *pre = getenv("LD_PRELOAD");
	while (environ[n])
		n++;
	char **env = calloc((size_t)n + 3, sizeof *env);
	int k = 0;
	for (int i = 0; i < n; i++)
		if (strncmp(environ[i], "LD_PRELOAD=", 11) && strncmp(environ[i], "WIN32STUB_EXITCODE_FILE=", 24))
			env[k++] = strdup(environ[i]);
	if (dladdr((void *)child_env, &info) && info.dli_fname) {
		size_t len = strlen(info.dli_fname) + (pre ? strlen(pre) : 0) + 16;
		env[k] = malloc(len);
		snprintf(env[k++], len, "LD_PRELOAD=%s%s%s", info.dli_fname, pre ? ":" : "", pre ? pre : "");
		len = strlen(exit_file) + 32;
		env[k] = malloc(len);
		snprintf(env[k++], len, "WIN32STUB_EXITCODE_FILE=%s", exit_file);
	} else if (pre) {
		env[k] = malloc(strlen(pre) + 12);
		sprintf(env[k++], "LD_PRELOAD=%s", pre);
	}
	env[k] = NULL;
	return env;
}

static void free_strv(char **v)
{
	for (char **p = v; *p; p++)
		free(*p);
	free(v);
}

int ShellExecuteExA(SHELLEXECUTEINFO32 *info)
{
	char self[4096], tmpl[] = "/tmp/win32stub-exit-XXXXXX";
	char *argv[66], *buf;
	int argc = 0;

	if (info == NULL || info->cbSize < (int32_t)sizeof *info) {
		last_error = ERROR_INVALID_PARAMETER;
		return 0;
	}
	info->hProcess = 0;
	if (info->lpVerb && *info->lpVerb && strcasecmp(info->lpVerb, "open") && strcasecmp(info->lpVerb, "runas")) {
		info->hInstApp = SE_ERR_NOASSOC;
		last_error = ERROR_NO_ASSOCIATION;
		return 0;
	}
	if (info->lpFile == NULL || access(info->lpFile, F_OK) != 0) {
		info->hInstApp = SE_ERR_FNF;
		last_error = ERROR_FILE_NOT_FOUND;
		return 0;
	}
	buf = malloc(strlen(info->lpParameters ? info->lpParameters : "") + 1);
	if (ends_with_exe(info->lpFile)) {
		ssize_t n = readlink("/proc/self/exe", self, sizeof self - 1);
		self[n > 0 ? n : 0] = 0;
		argv[argc++] = n > 0 ? self : "mono";
	}
	argv[argc++] = (char *)info->lpFile;
	argc += split_args(info->lpParameters, argv + argc, 64 - argc, buf);
	argv[argc] = NULL;

	int fd = mkstemp(tmpl);
	if (fd >= 0)
		close(fd);
	char **env = child_env(tmpl);
	posix_spawn_file_actions_t fa;
	posix_spawn_file_actions_init(&fa);
	if (info->lpDirectory && *info->lpDirectory)
		posix_spawn_file_actions_addchdir_np(&fa, info->lpDirectory);
	pid_t pid;
	int err = posix_spawnp(&pid, argv[0], &fa, NULL, argv, env);
	posix_spawn_file_actions_destroy(&fa);
	free_strv(env);
	free(buf);
	if (err) {
		unlink(tmpl);
		info->hInstApp = SE_ERR_FNF;
		last_error = ERROR_FILE_NOT_FOUND;
		return 0;
	}
	info->hInstApp = 42;       /* above 32: success */
	if (info->fMask & SEE_MASK_NOCLOSEPROCESS) {
		pthread_mutex_lock(&lock);
		int h = new_handle(H_PROCESS);
		if (h) {
			objs[h / 4 - 1].pid = pid;
			objs[h / 4 - 1].exit_file = strdup(tmpl);
		}
		pthread_mutex_unlock(&lock);
		info->hProcess = h;
		if (h)
			return 1;
		/* no handle left: the process runs on unwatched */
	}
	unlink(tmpl);
	reap_later(pid);
	return 1;
}

/* In a program started by ShellExecuteExA: at exit, write the exit code that Mono holds (Main's
 * return value) to the file the parent named, as a POSIX exit status keeps only 8 bits. */
static char *exit_file;

static void report_exit_code(void)
{
	int (*get)(void) = (int (*)(void))dlsym(RTLD_DEFAULT, "mono_environment_exitcode_get");
	FILE *f;
	if (get && exit_file && (f = fopen(exit_file, "w"))) {
		fprintf(f, "%d\n", get());
		fclose(f);
	}
}

__attribute__((constructor)) static void started_by_shell_execute(void)
{
	const char *p = getenv("WIN32STUB_EXITCODE_FILE");
	if (p == NULL || exit_file)
		return;
	Dl_info info;
	const char *pre = getenv("LD_PRELOAD");
	exit_file = strdup(p);
	unsetenv("WIN32STUB_EXITCODE_FILE");
	/* the program's own children start without this library preloaded */
	if (pre && dladdr((void *)report_exit_code, &info) && info.dli_fname) {
		size_t n = strlen(info.dli_fname);
		if (strncmp(pre, info.dli_fname, n) == 0 && pre[n] == ':')
			setenv("LD_PRELOAD", pre + n + 1, 1);
		else if (strcmp(pre, info.dli_fname) == 0)
			unsetenv("LD_PRELOAD");
	}
	atexit(report_exit_code);
}

/* ---- user32: no window manager ---- */

int FindWindowA(const char *class_name, const char *window_name)
{
	(void)class_name; (void)window_name;
	return 0;
}

int MessageBoxA(int hwnd, const char *text, const char *caption, unsigned int type)
{
	static const int first_button[] = { 1, 1, 3, 6, 6, 4, 2 };   /* IDOK, IDOK, IDABORT, IDYES, IDYES, IDRETRY, IDCANCEL */
	(void)hwnd;
	stub_log("MessageBox [%s]: %s", caption ? caption : "", text ? text : "");
	return first_button[(type & 0xF) < 7 ? (type & 0xF) : 0];
}

/* The system sound: a device, so the sound goes to the log. */
int MessageBeep(unsigned int type)
{
	stub_log("MessageBeep: %u", type);
	return 1;
}

int SetWindowPos(void *hwnd, intptr_t after, int x, int y, int cx, int cy, unsigned int flags)
{
	(void)hwnd; (void)after; (void)x; (void)y; (void)cx; (void)cy; (void)flags;
	return 1;
}

int ShowWindow(void *hwnd, int cmd)
{
	(void)hwnd; (void)cmd;
	return 1;
}

int EnableMenuItem(intptr_t menu, unsigned int item, unsigned int enable)
{
	(void)menu; (void)item; (void)enable;
	return 0;                  /* the item was enabled */
}

/* ---- user32 clipboard, in this process ---- */

#define CF_ENHMETAFILE 14

int DeleteEnhMetaFile(void *h);

static pthread_mutex_t clip_lock = PTHREAD_MUTEX_INITIALIZER;
static int clip_open;
static unsigned int clip_format;
static void *clip_data;

int OpenClipboard(void *hwnd)
{
	(void)hwnd;
	pthread_mutex_lock(&clip_lock);
	int ok = !clip_open;
	clip_open = 1;
	pthread_mutex_unlock(&clip_lock);
	return ok;
}

int CloseClipboard(void)
{
	pthread_mutex_lock(&clip_lock);
	int ok = clip_open;
	clip_open = 0;
	pthread_mutex_unlock(&clip_lock);
	if (!ok)
		last_error = ERROR_CLIPBOARD_NOT_OPEN;
	return ok;
}

int EmptyClipboard(void)
{
	pthread_mutex_lock(&clip_lock);
	int ok = clip_open;
	if (ok) {
		if (clip_format == CF_ENHMETAFILE)
			DeleteEnhMetaFile(clip_data);   /* the clipboard owned it */
		clip_format = 0;
		clip_data = NULL;
	}
	pthread_mutex_unlock(&clip_lock);
	if (!ok)
		last_error = ERROR_CLIPBOARD_NOT_OPEN;
	return ok;
}

void *SetClipboardData(unsigned int format, void *data)
{
	pthread_mutex_lock(&clip_lock);
	int ok = clip_open;
	if (ok) {
		clip_format = format;
		clip_data = data;
	}
	pthread_mutex_unlock(&clip_lock);
	if (!ok)
		last_error = ERROR_CLIPBOARD_NOT_OPEN;
	return ok ? data : NULL;
}

int IsClipboardFormatAvailable(unsigned int format)
{
	pthread_mutex_lock(&clip_lock);
	int ok = clip_data != NULL && clip_format == format;
	pthread_mutex_unlock(&clip_lock);
	return ok;
}

void *GetClipboardData(unsigned int format)
{
	pthread_mutex_lock(&clip_lock);
	void *d = clip_open && clip_format == format ? clip_data : NULL;
	pthread_mutex_unlock(&clip_lock);
	return d;
}

/* ---- gdi32: metafile copies ---- */

void *CopyEnhMetaFileA(void *src, const char *file)
{
	if (src == NULL || file != NULL) {   /* copies to disk are not kept */
		last_error = ERROR_INVALID_PARAMETER;
		return NULL;
	}
	pthread_mutex_lock(&lock);
	int h = new_handle(H_EMF);
	if (h)
		objs[h / 4 - 1].emf_src = src;
	pthread_mutex_unlock(&lock);
	return (void *)(intptr_t)h;
}

/* A handle of this library is released; any other (a metafile that Mono's Metafile still owns)
 * is left alone. */
int DeleteEnhMetaFile(void *h)
{
	pthread_mutex_lock(&lock);
	Obj *o = obj_of((intptr_t)h, H_EMF);
	if (o)
		o->type = H_FREE;
	pthread_mutex_unlock(&lock);
	return h != NULL;
}
