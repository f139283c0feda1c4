/* Stand-in for Windows' wininet.dll, found by Mono as libwininet.so. InternetCheckConnectionA
   resolves the URL's host, or the host of the http_proxy variable when it is set, and returns
   TRUE only when a TCP connection to its port (80 when none is given) succeeds within 3 seconds. */
#include <netdb.h>
#include <poll.h>
#include <stdlib.h>
#include <string.h>
#include <fcntl.h>
#include <unistd.h>
#include <sys/socket.h>

int InternetCheckConnectionA(const char *url, unsigned int flags, unsigned int reserved)
{
    const char *proxy = getenv("http_proxy");
    const char *start, *end, *colon;
    char host[256], port[16] = "80";
    struct addrinfo hints = {0}, *addrs, *a;
    int connected = 0;

    if (proxy && *proxy)
        url = proxy;
    if (!url)
        return 0;
    start = strstr(url, "://");
    start = start ? start + 3 : url;
    end = start + strcspn(start, "/?#");
    colon = memchr(start, ':', end - start);
    if (colon) {
        if ((size_t)(end - colon - 1) >= sizeof port)
            return 0;
        memcpy(port, colon + 1, end - colon - 1);
        port[end - colon - 1] = '\0';
        end = colon;
    }
    if (end == start || (size_t)(end - start) >= sizeof host)
        return 0;
    memcpy(host, start, end - start);
    host[end - start] = '\0';

    hints.ai_socktype = SOCK_STREAM;
    if (getaddrinfo(host, port, &hints, &addrs) != 0)
        return 0;
    for (a = addrs; a && !connected; a = a->ai_next) {
        int fd = socket(a->ai_family, a->ai_socktype, a->ai_protocol);
        if (fd < 0)
            continue;
        fcntl(fd, F_SETFL, O_NONBLOCK);
        if (connect(fd, a->ai_addr, a->ai_addrlen) == 0) {
            connected = 1;
        } else {
            struct pollfd p = { fd, POLLOUT, 0 };
            int err = 1;
            socklen_t len = sizeof err;
            if (poll(&p, 1, 3000) == 1 && getsockopt(fd, SOL_SOCKET, SO_ERROR, &err, &len) == 0 && err == 0)
                connected = 1;
        }
        close(fd);
    }
    freeaddrinfo(addrs);
    return connected;
}
