/* Stand-in for SLCClientAPI.dll, the native market-data and order-feed client library (Windows only)
   that PELDEVIO.NET's clsSSClient declares. Only the functions the program calls are here: ConnectService,
   DisconnectService, SetStatus, SetFieldUpdateCallbackHandler, GetState, MonitorField, UnMonitorField,
   UnmonitorRecord and SetDebugMode. It speaks a plain line protocol to the feed of the stand-in server
   (stubs/Server/clsFeed.vb) at the address GetWDSIP gives ("http://host:port"): lines of tab-separated
   fields ending in "\n", UTF-8 (Mono passes the Declares' ANSI strings as UTF-8 on Linux).
     to the server:   MONITOR <service> <key> <fid>      UNMONITOR <service> <key> <fid>
     from the server: STATUS 1 <text> (on connecting)    UPDATE <service> <key> <fid> <value>
   In a value "\\", "\t", "\n" and "\r" stand for a backslash, a tab, a line feed and a carriage return.
   ConnectService waits for the server's STATUS line, and SetStatus hands that state (1 = active) to the
   status handler at once, on the caller's thread. Then a reader thread per connection calls the update
   handler (state 0 = a good value) for each UPDATE, and the status handler with 3 (failure) when the
   connection drops. Built with gcc into out/libSLCClientAPI.so, mapped with a <dllmap>. */
#include <netdb.h>
#include <pthread.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/socket.h>
#include <unistd.h>

typedef void (*UpdateCallBack)(int conID, const char *svc, const char *key, short fid, const char *value,
                               short state, short offset, int flags);
typedef void (*StatusCallBack)(int conID, int state, const char *text);

#define MAXCON 256
struct con {
    int used, fd, state, debug, closing, done;
    StatusCallBack status;
    int pending;              /* a state not yet handed to a status handler */
    char pendingText[128];
    pthread_mutex_t wlock;
};
static struct con cons[MAXCON + 1];
static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;
static UpdateCallBack onUpdate;

static struct con *get(int conID)
{
    return conID > 0 && conID <= MAXCON && cons[conID].used ? &cons[conID] : NULL;
}

static void unescape(char *s)
{
    char *d = s;
    for (; *s; s++) {
        if (*s == '\\' && s[1]) {
            s++;
            *d++ = *s == 't' ? '\t' : *s == 'n' ? '\n' : *s == 'r' ? '\r' : *s;
        } else {
            *d++ = *s;
        }
    }
    *d = 0;
}

/* Splits line at tabs into at most n fields; returns the number found. */
static int split(char *line, char **f, int n)
{
    int i = 0;
    f[i++] = line;
    for (char *p = line; *p && i < n; p++)
        if (*p == '\t') { *p = 0; f[i++] = p + 1; }
    return i;
}

static void handle(int conID, char *line)
{
    char *f[5];
    if (split(line, f, 5) == 5 && strcmp(f[0], "UPDATE") == 0 && onUpdate != NULL) {
        unescape(f[4]);
        onUpdate(conID, f[1], f[2], (short)atoi(f[3]), f[4], 0, 0, 0);
    }
}

static void *reader(void *arg)
{
    int conID = (int)(long)arg;
    int fd = cons[conID].fd;
    size_t size = 4096, len = 0;
    char *buf = malloc(size);
    for (;;) {
        if (len + 1 >= size) buf = realloc(buf, size *= 2);
        ssize_t r = recv(fd, buf + len, size - len - 1, 0);
        if (r <= 0) break;
        len += r;
        buf[len] = 0;
        char *start = buf, *nl;
        while ((nl = strchr(start, '\n')) != NULL) {
            *nl = 0;
            if (nl > start && nl[-1] == '\r') nl[-1] = 0;
            handle(conID, start);
            start = nl + 1;
        }
        len -= start - buf;
        memmove(buf, start, len);
    }
    free(buf);
    StatusCallBack cb = NULL;
    pthread_mutex_lock(&lock);
    struct con *c = &cons[conID];
    if (c->closing) {
        close(fd);
        pthread_mutex_destroy(&c->wlock);
        memset(c, 0, sizeof *c);
    } else {
        c->done = 1;
        c->state = 3;
        cb = c->status;
        if (cb == NULL) c->pending = 3;
        snprintf(c->pendingText, sizeof c->pendingText, "Connection Failure");
        if (c->debug) fprintf(stderr, "SLCClientAPI[%d]: status 3 Connection Failure\n", conID);
    }
    pthread_mutex_unlock(&lock);
    if (cb != NULL) cb(conID, 3, "Connection Failure");
    return NULL;
}

static int sendLine(int conID, const char *cmd, const char *service, const char *key, const char *fid)
{
    char line[1024];
    pthread_mutex_lock(&lock);
    struct con *c = get(conID);
    int fd = c != NULL && !c->done && !c->closing ? c->fd : -1, debug = c != NULL && c->debug;
    pthread_mutex_unlock(&lock);
    if (fd < 0 || service == NULL || key == NULL) return 0;
    int n = snprintf(line, sizeof line, "%s\t%s\t%s\t%s\n", cmd, service, key, fid);
    if (n <= 0 || n >= (int)sizeof line) return 0;
    if (debug) fprintf(stderr, "SLCClientAPI[%d]: %s", conID, line);
    pthread_mutex_lock(&c->wlock);
    int ok = send(fd, line, n, MSG_NOSIGNAL) == n;
    pthread_mutex_unlock(&c->wlock);
    return ok;
}

/* url "scheme://host:port/..." or "host:port"; the proxy address (the same string) is not used. */
int ConnectService(const char *url, const char *proxySrvUrl)
{
    char host[256], port[16] = "80";
    (void)proxySrvUrl;
    if (url == NULL) return 0;
    const char *p = strstr(url, "://");
    p = p ? p + 3 : url;
    size_t h = strcspn(p, ":/");
    if (h == 0 || h >= sizeof host) return 0;
    memcpy(host, p, h);
    host[h] = 0;
    if (p[h] == ':') snprintf(port, sizeof port, "%.*s", (int)strspn(p + h + 1, "0123456789"), p + h + 1);

    struct addrinfo hints = {0}, *ai, *a;
    hints.ai_socktype = SOCK_STREAM;
    if (getaddrinfo(host, port, &hints, &ai) != 0) return 0;
    int fd = -1;
    for (a = ai; a != NULL && fd < 0; a = a->ai_next) {
        fd = socket(a->ai_family, a->ai_socktype, a->ai_protocol);
        if (fd >= 0 && connect(fd, a->ai_addr, a->ai_addrlen) != 0) { close(fd); fd = -1; }
    }
    freeaddrinfo(ai);
    if (fd < 0) return 0;

    char greeting[160], *f[3];
    size_t len = 0;
    while (len + 1 < sizeof greeting && recv(fd, greeting + len, 1, 0) == 1 && greeting[len] != '\n') len++;
    greeting[len] = 0;
    if (split(greeting, f, 3) != 3 || strcmp(f[0], "STATUS") != 0 || atoi(f[1]) != 1) { close(fd); return 0; }

    pthread_mutex_lock(&lock);
    int conID = 1;
    while (conID <= MAXCON && cons[conID].used) conID++;
    if (conID > MAXCON) { pthread_mutex_unlock(&lock); close(fd); return 0; }
    memset(&cons[conID], 0, sizeof cons[conID]);
    cons[conID].used = 1;
    cons[conID].fd = fd;
    cons[conID].state = cons[conID].pending = 1;
    snprintf(cons[conID].pendingText, sizeof cons[conID].pendingText, "%s", f[2]);
    pthread_mutex_init(&cons[conID].wlock, NULL);
    pthread_mutex_unlock(&lock);

    pthread_t t;
    pthread_create(&t, NULL, reader, (void *)(long)conID);
    pthread_detach(t);
    return conID;
}

void DisconnectService(int conID)
{
    pthread_mutex_lock(&lock);
    struct con *c = get(conID);
    if (c != NULL && c->done) {
        close(c->fd);
        pthread_mutex_destroy(&c->wlock);
        memset(c, 0, sizeof *c);
    } else if (c != NULL && !c->closing) {
        c->closing = 1;
        c->state = 0;
        c->status = NULL;
        shutdown(c->fd, SHUT_RDWR);   /* the reader thread ends and frees the connection */
    }
    pthread_mutex_unlock(&lock);
}

void SetStatus(int conID, StatusCallBack handler)
{
    int pending = 0;
    char text[128];
    pthread_mutex_lock(&lock);
    struct con *c = get(conID);
    if (c != NULL) {
        c->status = handler;
        pending = c->pending;
        c->pending = 0;
        memcpy(text, c->pendingText, sizeof text);
    }
    pthread_mutex_unlock(&lock);
    if (pending && handler != NULL) handler(conID, pending, text);
}

void SetFieldUpdateCallbackHandler(UpdateCallBack handler)
{
    onUpdate = handler;
}

int GetState(int conID)
{
    pthread_mutex_lock(&lock);
    struct con *c = get(conID);
    int state = c != NULL ? c->state : 0;
    pthread_mutex_unlock(&lock);
    return state;
}

int MonitorField(int conID, const char *service, const char *key, int fieldId)
{
    char fid[16];
    snprintf(fid, sizeof fid, "%d", fieldId);
    return sendLine(conID, "MONITOR", service, key, fid);
}

int UnMonitorField(int conID, const char *service, const char *key, short fieldId)
{
    char fid[16];
    snprintf(fid, sizeof fid, "%d", fieldId);
    return sendLine(conID, "UNMONITOR", service, key, fid);
}

/* firstFid points at the first of numFid field ids. */
int UnmonitorRecord(int conID, const char *service, const char *key, int numFid, const int *firstFid)
{
    int n = 0;
    for (int i = 0; i < numFid && firstFid != NULL; i++) n += UnMonitorField(conID, service, key, (short)firstFid[i]);
    return n;
}

void SetDebugMode(int conID, int debugMode)
{
    pthread_mutex_lock(&lock);
    struct con *c = get(conID);
    if (c != NULL) c->debug = debugMode;
    pthread_mutex_unlock(&lock);
}
