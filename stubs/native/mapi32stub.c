/* Stands in for MAPI32.DLL (Windows Simple MAPI) and the mail client behind it: MAPILogon,
   MAPILogoff, MAPISendMail as Mapi.vb declares them. Nothing is sent: MAPISendMail delivers each
   message, with its attachments, as a MIME file (.eml) into the outbox folder.
   The outbox folder is the appSettings key "MailOutbox" of the program's config, the *.exe.config
   in the folder this library was loaded from (the program's folder); a relative value is taken
   from that folder. With no such key there is no mail client: MAPILogon fails. */
#define _GNU_SOURCE
#include <dirent.h>
#include <dlfcn.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <time.h>
#include <unistd.h>

#define MAPI_E_FAILURE 2
#define MAPI_E_LOGIN_FAILURE 3
#define MAPI_E_ATTACHMENT_NOT_FOUND 11

typedef struct { unsigned int reserved, recipClass; char *name, *address; unsigned int eIDSize; void *entryID; } MapiRecipDesc;
typedef struct { unsigned int reserved, flags; int position; char *path, *name; void *type; } MapiFileDesc;
typedef struct {
    unsigned int reserved;
    char *subject, *noteText, *messageType, *dateReceived, *conversationID;
    unsigned int flags;
    MapiRecipDesc *originator;
    unsigned int recipCount;
    MapiRecipDesc *recips;
    unsigned int fileCount;
    MapiFileDesc *files;
} MapiMessage;

static char *unix_path(const char *path)
{
    char *s = strdup(path ? path : ""), *c;
    for (c = s; *c; c++)
        if (*c == '\\') *c = '/';
    return s;
}

/* The outbox folder named in the config, or NULL. */
static char *outbox(void)
{
    static char found[4096];
    char dir[4096], file[8192], line[4096], *key, *value, *end;
    Dl_info self;
    struct dirent *e;
    DIR *d;
    FILE *f;
    if (found[0]) return found;
    if (!dladdr((void *)outbox, &self) || !self.dli_fname) return NULL;
    snprintf(dir, sizeof dir, "%s", self.dli_fname);
    if ((end = strrchr(dir, '/'))) *end = 0; else strcpy(dir, ".");
    if (!(d = opendir(dir))) return NULL;
    while (!found[0] && (e = readdir(d))) {
        size_t n = strlen(e->d_name);
        if (n < 11 || strcmp(e->d_name + n - 11, ".exe.config")) continue;
        snprintf(file, sizeof file, "%s/%s", dir, e->d_name);
        if (!(f = fopen(file, "r"))) continue;
        while (!found[0] && fgets(line, sizeof line, f))
            if ((key = strstr(line, "key=\"MailOutbox\"")) && (value = strstr(key, "value=\"")) && (end = strchr(value += 7, '"'))) {
                *end = 0;
                value = unix_path(value);
                if (value[0] == '/') snprintf(found, sizeof found, "%s", value);
                else snprintf(found, sizeof found, "%s/%s", dir, value);
                free(value);
            }
        fclose(f);
    }
    closedir(d);
    return found[0] ? found : NULL;
}

int MAPILogon(void *hwnd, const char *profile, const char *password, int flags, int reserved, void **session)
{
    if (!outbox()) return MAPI_E_LOGIN_FAILURE;
    *session = (void *)1;
    return 0;
}

int MAPILogoff(void *session, void *hwnd, int flags, int reserved)
{
    return 0;
}

static void base64(FILE *in, FILE *out)
{
    static const char digits[] = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789+/";
    unsigned char b[57];
    size_t n, i;
    while ((n = fread(b, 1, sizeof b, in)) > 0) {
        for (i = 0; i < n; i += 3) {
            unsigned int v = b[i] << 16 | (i + 1 < n ? b[i + 1] << 8 : 0) | (i + 2 < n ? b[i + 2] : 0);
            fprintf(out, "%c%c%c%c", digits[v >> 18], digits[v >> 12 & 63], i + 1 < n ? digits[v >> 6 & 63] : '=', i + 2 < n ? digits[v & 63] : '=');
        }
        fputs("\n", out);
    }
}

static void address(FILE *out, const char *header, const MapiRecipDesc *r)
{
    fprintf(out, "%s: %s <%s>\n", header, r->name ? r->name : "", r->address ? r->address : "");
}

int MAPISendMail(void *session, void *hwnd, const MapiMessage *msg, int flags, int reserved)
{
    static int count;
    static const char *classes[] = { "From", "To", "Cc", "Bcc" };
    const char *box = outbox(), *boundary = "=_mapi32stub_boundary";
    char name[4608], *path, *file;
    FILE *out, *in;
    unsigned int i;
    if (!box || !msg) return MAPI_E_FAILURE;
    for (i = 0; i < msg->fileCount; i++) {
        path = unix_path(msg->files[i].path);
        if (access(path, R_OK)) { free(path); return MAPI_E_ATTACHMENT_NOT_FOUND; }
        free(path);
    }
    mkdir(box, 0777);
    snprintf(name, sizeof name, "%s/%ld-%d-%d.eml", box, (long)time(NULL), (int)getpid(), ++count);
    if (!(out = fopen(name, "w"))) return MAPI_E_FAILURE;
    if (msg->originator && (msg->originator->name || msg->originator->address)) address(out, "From", msg->originator);
    for (i = 0; i < msg->recipCount; i++)
        address(out, classes[msg->recips[i].recipClass & 3], &msg->recips[i]);
    fprintf(out, "Subject: %s\nMIME-Version: 1.0\nContent-Type: multipart/mixed; boundary=\"%s\"\n\n", msg->subject ? msg->subject : "", boundary);
    fprintf(out, "--%s\nContent-Type: text/plain; charset=utf-8\n\n%s\n", boundary, msg->noteText ? msg->noteText : "");
    for (i = 0; i < msg->fileCount; i++) {
        path = unix_path(msg->files[i].path);
        file = unix_path(msg->files[i].name && *msg->files[i].name ? msg->files[i].name : path);
        if ((in = fopen(path, "rb"))) {
            fprintf(out, "--%s\nContent-Type: application/octet-stream\nContent-Transfer-Encoding: base64\n"
                "Content-Disposition: attachment; filename=\"%s\"\n\n", boundary, strrchr(file, '/') ? strrchr(file, '/') + 1 : file);
            base64(in, out);
            fclose(in);
        }
        free(path);
        free(file);
    }
    fprintf(out, "--%s--\n", boundary);
    return fclose(out) ? MAPI_E_FAILURE : 0;
}
