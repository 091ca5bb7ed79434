/*
 * Stand-in for the Windows libraries (ws2_32.dll, kernel32.dll, msvcrt.dll) that
 * 002_part/src/Module.cs binds with DllImport, for running the client under Mono on Linux.
 * DalnolixMTQOnLine.dll.config maps the Windows-only entry points here; the plain POSIX ones
 * (socket, connect, shutdown, htons, closesocket -> close) go straight to libc.
 * Each function takes the Windows signature (64-bit) and does the work with POSIX calls.
 * Built by DalnolixMTQOnLine.csproj: gcc -shared -fPIC -o libwinstub.so winsock_stub.c -lpthread
 */
#include <errno.h>
#include <netdb.h>
#include <pthread.h>
#include <stdlib.h>
#include <string.h>
#include <sys/socket.h>
#include <netinet/in.h>
#include <arpa/inet.h>

/* msvcrt: operator new / operator delete (Module.@new, Module.delete). */
void *win_new(unsigned int size) { return malloc(size ? size : 1); }
void win_delete(void *p) { free(p); }

/* kernel32: a CRITICAL_SECTION (24 bytes in Module.cs's layout) holds a pointer to a
 * recursive pthread mutex on the heap, as a Windows critical section is re-entrant. */
void InitializeCriticalSection(void *cs)
{
	pthread_mutexattr_t a;
	pthread_mutex_t *m = malloc(sizeof *m);
	pthread_mutexattr_init(&a);
	pthread_mutexattr_settype(&a, PTHREAD_MUTEX_RECURSIVE);
	pthread_mutex_init(m, &a);
	pthread_mutexattr_destroy(&a);
	memset(cs, 0, 24);
	memcpy(cs, &m, sizeof m);
}

static pthread_mutex_t *mutex_of(void *cs)
{
	pthread_mutex_t *m;
	memcpy(&m, cs, sizeof m);
	return m;
}

void EnterCriticalSection(void *cs) { pthread_mutex_lock(mutex_of(cs)); }
void LeaveCriticalSection(void *cs) { pthread_mutex_unlock(mutex_of(cs)); }

void DeleteCriticalSection(void *cs)
{
	pthread_mutex_t *m = mutex_of(cs);
	if (m) {
		pthread_mutex_destroy(m);
		free(m);
	}
	memset(cs, 0, 24);
}

/* ws2_32 */
typedef struct {                  /* WSADATA, 64-bit field order */
	unsigned short wVersion, wHighVersion;
	unsigned short iMaxSockets, iMaxUdpDg;
	char *lpVendorInfo;
	char szDescription[257];
	char szSystemStatus[129];
} WSADATA;

int WSAStartup(unsigned short version, WSADATA *data)
{
	memset(data, 0, sizeof *data);
	data->wVersion = data->wHighVersion = version;
	strcpy(data->szDescription, "POSIX sockets (winsock stand-in)");
	strcpy(data->szSystemStatus, "Running");
	return 0;
}

/* Windows send/recv take an int length; MSG_NOSIGNAL keeps a closed peer from raising SIGPIPE,
 * and an interrupted call (Mono suspends threads with signals) is retried. */
int ws_send(unsigned int s, const char *buf, int len, int flags)
{
	ssize_t n;
	do n = send((int)s, buf, (size_t)len, flags | MSG_NOSIGNAL); while (n < 0 && errno == EINTR);
	return (int)n;
}

int ws_recv(unsigned int s, char *buf, int len, int flags)
{
	ssize_t n;
	do n = recv((int)s, buf, (size_t)len, flags); while (n < 0 && errno == EINTR);
	return (int)n;
}

/* Windows HOSTENT: h_addrtype and h_length are shorts (glibc has ints). One IPv4 address,
 * kept per thread as Windows keeps it. */
typedef struct {
	char *h_name;
	char **h_aliases;
	short h_addrtype, h_length;
	char **h_addr_list;
} WINHOSTENT;

static __thread struct {
	WINHOSTENT he;
	char name[256];
	char *aliases[1];
	char *addrs[2];
	struct in_addr addr;
} tls;

WINHOSTENT *ws_gethostbyname(const char *name)
{
	struct addrinfo hints, *res = NULL;
	memset(&hints, 0, sizeof hints);
	hints.ai_family = AF_INET;
	hints.ai_socktype = SOCK_STREAM;
	if (name == NULL || getaddrinfo(name, NULL, &hints, &res) != 0 || res == NULL)
		return NULL;
	tls.addr = ((struct sockaddr_in *)res->ai_addr)->sin_addr;
	freeaddrinfo(res);
	strncpy(tls.name, name, sizeof tls.name - 1);
	tls.aliases[0] = NULL;
	tls.addrs[0] = (char *)&tls.addr;
	tls.addrs[1] = NULL;
	tls.he.h_name = tls.name;
	tls.he.h_aliases = tls.aliases;
	tls.he.h_addrtype = AF_INET;
	tls.he.h_length = 4;
	tls.he.h_addr_list = tls.addrs;
	return &tls.he;
}
