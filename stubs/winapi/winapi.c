/* Stand-in for the Windows DLLs wininet, user32 and kernel32: the functions that SunCalendarJaws
 * calls from them under Mono, reached through <dllmap> entries in the program's App.config.
 * Build: gcc -shared -fPIC -o libwinapi.so winapi.c */
#include <fcntl.h>
#include <netdb.h>
#include <poll.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/socket.h>
#include <unistd.h>

typedef struct {
    unsigned short wYear, wMonth, wDayOfWeek, wDay, wHour, wMinute, wSecond, wMilliseconds;
} SYSTEMTIME;

/* wininet: tries a TCP connection to the URL's host and port (80 for http, 443 for https). */
int InternetCheckConnectionA(const char *url, unsigned int flags, unsigned int reserved)
{
    char host[256], port[8];
    const char *p = strstr(url, "://");
    const char *h = p ? p + 3 : url;
    size_t n = strcspn(h, ":/");
    struct addrinfo hints, *res, *ai;
    int ok = 0;

    (void)flags;
    (void)reserved;
    if (n >= sizeof host)
        return 0;
    memcpy(host, h, n);
    host[n] = '\0';
    if (h[n] == ':')
        snprintf(port, sizeof port, "%d", atoi(h + n + 1));
    else
        strcpy(port, p && strncmp(url, "https", 5) == 0 ? "443" : "80");

    memset(&hints, 0, sizeof hints);
    hints.ai_socktype = SOCK_STREAM;
    if (getaddrinfo(host, port, &hints, &res) != 0)
        return 0;
    for (ai = res; ai && !ok; ai = ai->ai_next) {
        int s = socket(ai->ai_family, ai->ai_socktype, ai->ai_protocol);
        struct pollfd pfd;
        int err = 0;
        socklen_t len = sizeof err;
        if (s < 0)
            continue;
        fcntl(s, F_SETFL, O_NONBLOCK);
        if (connect(s, ai->ai_addr, ai->ai_addrlen) == 0) {
            ok = 1;
        } else {
            pfd.fd = s;
            pfd.events = POLLOUT;
            if (poll(&pfd, 1, 3000) == 1 && getsockopt(s, SOL_SOCKET, SO_ERROR, &err, &len) == 0 && err == 0)
                ok = 1;
        }
        close(s);
    }
    freeaddrinfo(res);
    return ok;
}

/* user32: accepts the registration; there is no global key grab here. */
int RegisterHotKey(void *hwnd, int id, unsigned int mods, unsigned int vk)
{
    (void)hwnd;
    printf("RegisterHotKey: id %d modifiers %u key %u\n", id, mods, vk);
    fflush(stdout);
    return 1;
}

int UnregisterHotKey(void *hwnd, int id)
{
    (void)hwnd;
    printf("UnregisterHotKey: id %d\n", id);
    fflush(stdout);
    return 1;
}

/* kernel32: never changes this machine's clock; reports the time it was asked to set. */
int SetLocalTime(const SYSTEMTIME *t)
{
    printf("SetLocalTime: %04u-%02u-%02u %02u:%02u:%02u\n", t->wYear, t->wMonth, t->wDay, t->wHour, t->wMinute, t->wSecond);
    fflush(stdout);
    return 1;
}
