/*
 * Stand-in for Windows' WININET.DLL, so that WebFileUploader's FTP upload (ftp.vb) runs under
 * Mono. It holds only the four calls that Main.vb makes, each doing the real work over libcurl.
 * Handles are pointer-sized, as in WinINet, and hold small integers above 0 (a slot in the table
 * below plus one); 0 means failure.
 */
#include <curl/curl.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define MAX_HANDLES 64

struct handle {
    int used;
    int session;  /* a connection's session handle; 0 for a session itself */
    CURL *curl;   /* a connection's logged-in FTP link, kept for its transfers */
    char *base;   /* a connection's "ftp://server:port/" */
};

static struct handle handles[MAX_HANDLES];

static int new_handle(int session)
{
    for (int i = 0; i < MAX_HANDLES; i++) {
        if (!handles[i].used) {
            memset(&handles[i], 0, sizeof handles[i]);
            handles[i].used = 1;
            handles[i].session = session;
            return i + 1;
        }
    }
    return 0;
}

/* The handle h when it is in use and is a session (want_session) or a connection. */
static struct handle *find(intptr_t h, int want_session)
{
    if (h < 1 || h > MAX_HANDLES || !handles[h - 1].used)
        return NULL;
    if ((handles[h - 1].session == 0) != want_session)
        return NULL;
    return &handles[h - 1];
}

static void release(struct handle *item)
{
    if (item->curl)
        curl_easy_cleanup(item->curl);
    free(item->base);
    memset(item, 0, sizeof *item);
}

intptr_t InternetOpenA(const char *agent, int access_type, const char *proxy, const char *proxy_bypass, int flags)
{
    static int started;
    if (!started) {
        if (curl_global_init(CURL_GLOBAL_DEFAULT) != CURLE_OK)
            return 0;
        started = 1;
    }
    return new_handle(0);
}

/* Connects to server:port and logs in with user and password; 0 when either fails. */
intptr_t InternetConnectA(intptr_t session, const char *server, int port, const char *user, const char *password,
                          int service, int flags, int context)
{
    if (!find(session, 1) || !server)
        return 0;
    int h = new_handle(session);
    if (!h)
        return 0;
    struct handle *item = &handles[h - 1];
    item->curl = curl_easy_init();
    size_t size = strlen(server) + 32;
    item->base = malloc(size);
    if (!item->curl || !item->base) {
        release(item);
        return 0;
    }
    snprintf(item->base, size, "ftp://%s:%d/", server, port);
    curl_easy_setopt(item->curl, CURLOPT_URL, item->base);
    if (user && *user) {
        curl_easy_setopt(item->curl, CURLOPT_USERNAME, user);
        curl_easy_setopt(item->curl, CURLOPT_PASSWORD, password ? password : "");
    }
    /* Paths go to the server as given, with no change of directory first. */
    curl_easy_setopt(item->curl, CURLOPT_FTP_FILEMETHOD, (long)CURLFTPMETHOD_NOCWD);
    /* Log in and transfer nothing; the link stays open for FtpPutFileA. */
    curl_easy_setopt(item->curl, CURLOPT_NOBODY, 1L);
    if (curl_easy_perform(item->curl) != CURLE_OK) {
        release(item);
        return 0;
    }
    return h;
}

/* Stores local_file on the server under remote_file, as given; nonzero on success. */
int FtpPutFileA(intptr_t connection, const char *local_file, const char *remote_file, int flags, int context)
{
    struct handle *item = find(connection, 0);
    if (!item || !local_file || !remote_file || !*remote_file)
        return 0;
    FILE *in = fopen(local_file, "rb");
    if (!in)
        return 0;
    fseek(in, 0, SEEK_END);
    long length = ftell(in);
    rewind(in);
    char *name = curl_easy_escape(item->curl, remote_file, 0);
    char *url = name ? malloc(strlen(item->base) + strlen(name) + 1) : NULL;
    CURLcode result = CURLE_OUT_OF_MEMORY;
    if (url) {
        strcpy(url, item->base);
        strcat(url, name);
        curl_easy_setopt(item->curl, CURLOPT_URL, url);
        curl_easy_setopt(item->curl, CURLOPT_NOBODY, 0L);
        curl_easy_setopt(item->curl, CURLOPT_UPLOAD, 1L);
        curl_easy_setopt(item->curl, CURLOPT_READDATA, in);
        curl_easy_setopt(item->curl, CURLOPT_INFILESIZE_LARGE, (curl_off_t)length);
        result = curl_easy_perform(item->curl);
        curl_easy_setopt(item->curl, CURLOPT_UPLOAD, 0L);
    }
    free(url);
    curl_free(name);
    fclose(in);
    return result == CURLE_OK;
}

/* Closes a connection, or a session with every connection opened under it. */
int InternetCloseHandle(intptr_t h)
{
    if (h < 1 || h > MAX_HANDLES || !handles[h - 1].used)
        return 0;
    if (handles[h - 1].session == 0) {
        for (int i = 0; i < MAX_HANDLES; i++) {
            if (handles[i].used && handles[i].session == h)
                release(&handles[i]);
        }
    }
    release(&handles[h - 1]);
    return 1;
}
