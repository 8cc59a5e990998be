/* Stand-in for the PCardRW64.dll card reader/writer driver and the loopback card reader/writer device behind it. */
#include <pthread.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <stdint.h>
#include <time.h>

typedef char *BSTR;
typedef short (*RspProc)(short iPortNo, int lEvent, BSTR lpData, short iDataLength, int pParam);
typedef short (*CommProc)(short iPortNo, int lBufferLen, int lEvent, int pParam);

#define NPORT 8
#define ERR_PARAM 100
#define ERR_PORT 101
#define ERR_TIMEOUT 110
#define ERR_BCC 120
#define STX 0x02
#define ETX 0x03
#define EV_RXCHAR 1
#define EV_TXEMPTY 4
#define EVT_RESPONSE 1
#define EVT_BCC_RETRY 0x800

enum { K_COMM, K_RSP, K_BCC };
typedef struct { void *proc; int param, mask; } Reg;
typedef struct Rsp { struct Rsp *next; int len; char data[]; } Rsp;
typedef struct {
    int open, baud; char bits, parity;
    unsigned char *rx; int rxn, rxcap;
    Rsp *rh, *rt;
    Reg rsp, bcc, comm;
} Port;
typedef struct Ev { struct Ev *next; int port, kind, ev, len; } Ev;

static Port ports[NPORT + 1];
static pthread_mutex_t mu = PTHREAD_MUTEX_INITIALIZER;
static pthread_cond_t cv = PTHREAD_COND_INITIALIZER;   /* receive buffer / responses / open state changed */
static Ev *eh, *et;
static int evrun;  /* an event thread runs only while events are queued */

/* ---- BSTR: [4-byte byte length][bytes][2 zero bytes], pointer after the length ---- */
static BSTR mkbstr(const void *p, int n)
{
    char *b = malloc(4 + (size_t)n + 2);
    if (!b) return NULL;
    *(uint32_t *)b = (uint32_t)n;
    if (n) memcpy(b + 4, p, n);
    b[4 + n] = b[5 + n] = 0;
    return b + 4;
}
static void freebstr(BSTR b) { if (b) free(b - 4); }
static void put(BSTR *o, const void *p, int n)
{
    if (!o) return;
    freebstr(*o);
    *o = mkbstr(p, n);
}
static void puts0(BSTR *o, const char *s) { put(o, s, (int)strlen(s)); }
static void putlen(short *o, int n) { if (o) *o = (short)n; }

/* UTF-8 -> UTF-16 units; -1 when malformed */
static int u8to16(const unsigned char *s, int n, uint16_t *out)
{
    int i = 0, k = 0;
    while (i < n) {
        uint32_t c = s[i], m = 0; int x = 0;
        if (c >= 0x80) {
            if ((c & 0xE0) == 0xC0) { x = 1; c &= 0x1F; m = 0x80; }
            else if ((c & 0xF0) == 0xE0) { x = 2; c &= 0x0F; m = 0x800; }
            else if ((c & 0xF8) == 0xF0) { x = 3; c &= 0x07; m = 0x10000; }
            else return -1;
        }
        if (i + x >= n) return -1;
        for (int j = 1; j <= x; j++) {
            if ((s[i + j] & 0xC0) != 0x80) return -1;
            c = (c << 6) | (s[i + j] & 0x3F);
        }
        if (c < m || c > 0x10FFFF || (c >= 0xD800 && c < 0xE000)) return -1;
        i += x + 1;
        if (c >= 0x10000) { c -= 0x10000; out[k++] = 0xD800 | (c >> 10); out[k++] = 0xDC00 | (c & 0x3FF); }
        else out[k++] = (uint16_t)c;
    }
    return k;
}

/* UTF-16 BSTR of the data bytes (read as UTF-8, else byte by byte) for the event procedures */
static BSTR mkwbstr(const unsigned char *p, int n)
{
    uint16_t *u = malloc(sizeof(uint16_t) * (2 * (size_t)n + 1));
    int k = u8to16(p, n, u);
    if (k < 0) for (k = 0; k < n; k++) u[k] = p[k];
    BSTR b = mkbstr(u, 2 * k);
    free(u);
    return b;
}

/* ---- port state (all under mu) ---- */
static Port *port(short n) { return n >= 1 && n <= NPORT && ports[n].open ? &ports[n] : NULL; }

static void rxadd(Port *p, const unsigned char *d, int n)
{
    if (p->rxn + n > p->rxcap) {
        p->rxcap = (p->rxn + n) * 2 + 64;
        p->rx = realloc(p->rx, p->rxcap);
    }
    memcpy(p->rx + p->rxn, d, n);
    p->rxn += n;
    pthread_cond_broadcast(&cv);
}
static void rxdrop(Port *p, int n)
{
    if (n) memmove(p->rx, p->rx + n, p->rxn - n);
    p->rxn -= n;
}

/* complete frame STX..ETX BCC in the buffer: *s = STX index, *t = ETX index, returns 1, or 0 */
static int findframe(Port *p, int *s, int *t)
{
    unsigned char *a = memchr(p->rx, STX, p->rxn), *b;
    if (!a) return 0;
    b = memchr(a + 1, ETX, p->rx + p->rxn - a - 1);
    if (!b || b + 1 >= p->rx + p->rxn) return 0;
    *s = (int)(a - p->rx); *t = (int)(b - p->rx);
    return 1;
}
static int bccok(Port *p, int s, int t)
{
    unsigned char x = 0;
    for (int i = s + 1; i <= t; i++) x ^= p->rx[i];
    return x == p->rx[t + 1];
}
/* takes the frame (and anything before it) out; the data between STX and ETX goes to *d */
static void takeframe(Port *p, int s, int t, unsigned char **d, int *dn)
{
    *dn = t - s - 1;
    *d = malloc(*dn + 1);
    memcpy(*d, p->rx + s + 1, *dn);
    rxdrop(p, t + 2);
}

static void freeport(Port *p)
{
    free(p->rx);
    while (p->rh) { Rsp *q = p->rh; p->rh = q->next; free(q); }
    memset(p, 0, sizeof *p);
}

/* ---- events: raised from the library's own thread, no lock held while calling ---- */
static void *evthread(void *a)
{
    (void)a;
    pthread_mutex_lock(&mu);
    while (eh) {
        Ev e = *eh;
        free(eh);
        eh = e.next;
        if (!eh) et = NULL;
        Port *p = &ports[e.port];
        Reg r = e.kind == K_COMM ? p->comm : e.kind == K_RSP ? p->rsp : p->bcc;
        unsigned char *d = NULL;
        int dn = 0, ev = e.ev, s, t;
        if (!p->open || !r.proc) continue;
        if (e.kind == K_COMM) {
            if (!(r.mask & ev)) continue;
        } else if (e.kind == K_RSP) {
            Rsp *q = p->rh;
            if (!q || !(r.mask & EVT_RESPONSE)) continue;
            p->rh = q->next;
            if (!p->rh) p->rt = NULL;
            d = malloc(q->len + 1);
            memcpy(d, q->data, q->len);
            dn = q->len;
            free(q);
            ev = EVT_RESPONSE;
        } else {
            if (!findframe(p, &s, &t)) continue;
            ev = bccok(p, s, t) ? EVT_RESPONSE : EVT_BCC_RETRY;
            if (!(r.mask & ev)) continue;
            takeframe(p, s, t, &d, &dn);
        }
        pthread_mutex_unlock(&mu);
        if (e.kind == K_COMM) {
            ((CommProc)r.proc)((short)e.port, e.len, ev, r.param);
        } else {
            BSTR w = mkwbstr(d, dn);
            ((RspProc)r.proc)((short)e.port, ev, w, (short)dn, r.param);
            freebstr(w);
            free(d);
        }
        pthread_mutex_lock(&mu);
    }
    evrun = 0;
    pthread_mutex_unlock(&mu);
    return NULL;
}
static void post(Port *p, int kind, int ev)
{
    Ev *e = calloc(1, sizeof *e);
    e->port = (int)(p - ports); e->kind = kind; e->ev = ev; e->len = p->rxn;
    if (et) et->next = e; else eh = e;
    et = e;
    if (!evrun) {
        pthread_t th;
        evrun = !pthread_create(&th, NULL, evthread, NULL);
        if (evrun) pthread_detach(th);
    }
}

/* the device echoes what it received; a registered BCC procedure gets a complete frame, else EV_RXCHAR */
static void echo(Port *p, const unsigned char *d, int n)
{
    int s, t;
    post(p, K_COMM, EV_TXEMPTY);
    if (n <= 0) return;
    rxadd(p, d, n);
    if (p->bcc.proc && findframe(p, &s, &t)) post(p, K_BCC, 0);
    else post(p, K_COMM, EV_RXCHAR);
}

/* waits until ready(p) or the timeout; returns the port (NULL if it was closed meanwhile) */
static Port *waitfor(short n, int ms, int (*ready)(Port *))
{
    struct timespec ts;
    clock_gettime(CLOCK_REALTIME, &ts);
    if (ms < 0) ms = 0;
    ts.tv_sec += ms / 1000;
    ts.tv_nsec += (long)(ms % 1000) * 1000000L;
    if (ts.tv_nsec >= 1000000000L) { ts.tv_sec++; ts.tv_nsec -= 1000000000L; }
    Port *p;
    while ((p = port(n)) && !ready(p))
        if (pthread_cond_timedwait(&cv, &mu, &ts)) break;
    return port(n);
}
static int hasrx(Port *p) { return p->rxn > 0; }
static int hasrsp(Port *p) { return p->rh != NULL; }
static int hasframe(Port *p) { int s, t; return findframe(p, &s, &t); }

#define LOCKPORT(n) Port *p; pthread_mutex_lock(&mu); if (!(p = port(n))) { pthread_mutex_unlock(&mu); return ERR_PORT; }
#define RET(v) do { pthread_mutex_unlock(&mu); return (v); } while (0)

/* ---- ports ---- */
int crwGetPortNames(BSTR *bpPortNames, short *piNumOfPort)
{
    char s[64] = "";
    for (int i = 1; i <= NPORT; i++) sprintf(s + strlen(s), i > 1 ? ",COM%d" : "COM%d", i);
    puts0(bpPortNames, s);
    putlen(piNumOfPort, NPORT);
    return 1;
}

int crwGetComDevInfo(short iPortNo, BSTR *desc, BSTR *provider, BSTR *date, BSTR *version)
{
    char d[96];
    pthread_mutex_lock(&mu);
    Port *p = port(iPortNo);
    if (p) snprintf(d, sizeof d, "Loopback card reader/writer %d,%c,%c", p->baud, p->bits, p->parity);
    pthread_mutex_unlock(&mu);
    puts0(desc, p ? d : "");
    puts0(provider, p ? "Loopback device" : "");
    puts0(date, p ? "2024/01/01" : "");
    puts0(version, p ? "1.0.0.0" : "");
    return p != NULL;
}

short crwOpenPort(short iPortNo, int lBaudRate, const char *lpDataBit, const char *lpParity)
{
    static const int rates[] = { 2400, 4800, 9600, 19200, 38400, 57600, 115200 };
    int okrate = 0;
    for (int i = 0; i < 7; i++) okrate |= rates[i] == lBaudRate;
    if (iPortNo < 1 || iPortNo > NPORT || !okrate || !lpDataBit || !lpParity
        || (lpDataBit[0] != '7' && lpDataBit[0] != '8') || !strchr("NEO", lpParity[0]) || !lpParity[0])
        return ERR_PARAM;
    pthread_mutex_lock(&mu);
    Port *p = &ports[iPortNo];
    if (p->open) RET(1);
    p->open = 1; p->baud = lBaudRate; p->bits = lpDataBit[0]; p->parity = lpParity[0];
    RET(0);
}

short crwClosePort(short iPortNo)
{
    LOCKPORT(iPortNo);
    freeport(p);
    pthread_cond_broadcast(&cv);
    RET(0);
}

/* ---- commands: the device answers status "00", error sense "00", data = code + parameter ---- */
static Rsp *answer(const char *code, const char *par, short n)
{
    int cl = code ? (int)strlen(code) : 0, pl = par ? (int)strlen(par) : 0;
    if (n < pl) pl = n;
    Rsp *r = malloc(sizeof *r + cl + pl + 1);
    r->next = NULL; r->len = cl + pl;
    memcpy(r->data, code ? code : "", cl);
    memcpy(r->data + cl, par ? par : "", pl);
    return r;
}

short crwSendCommandRR(short iPortNo, short iRecMode, int lTimeOut, int lBusyTimeOut, short iDSRCheck, const char *lpCommandCode, const char *lpCommandParameter, short iParameterLength, BSTR *bpCOMSTS, BSTR *bpERRSEN, BSTR *bpResDATA)
{
    (void)iRecMode; (void)lTimeOut; (void)lBusyTimeOut; (void)iDSRCheck;
    LOCKPORT(iPortNo);
    if (iParameterLength < 0) RET(ERR_PARAM);
    Rsp *r = answer(lpCommandCode, lpCommandParameter, iParameterLength);
    pthread_mutex_unlock(&mu);
    puts0(bpCOMSTS, "00");
    puts0(bpERRSEN, "00");
    put(bpResDATA, r->data, r->len);
    free(r);
    return 0;
}

short crwSendCommand(short iPortNo, int lTimeOut, short iDSRCheck, const char *lpCommandCode, const char *lpCommandParameter, short iParameterLength)
{
    (void)lTimeOut; (void)iDSRCheck;
    LOCKPORT(iPortNo);
    if (iParameterLength < 0) RET(ERR_PARAM);
    Rsp *r = answer(lpCommandCode, lpCommandParameter, iParameterLength);
    if (p->rt) p->rt->next = r; else p->rh = r;
    p->rt = r;
    pthread_cond_broadcast(&cv);
    post(p, K_COMM, EV_TXEMPTY);
    post(p, K_RSP, 0);
    RET(0);
}

short crwReceiveResponse(short iPortNo, short iRecMode, int lTimeOut, short iDSRCheck, BSTR *bpCOMSTS, BSTR *bpERRSEN, BSTR *bpResDATA)
{
    (void)iRecMode; (void)iDSRCheck;
    LOCKPORT(iPortNo);
    if (!(p = waitfor(iPortNo, lTimeOut, hasrsp))) RET(ERR_PORT);
    Rsp *r = p->rh;
    if (r) { p->rh = r->next; if (!p->rh) p->rt = NULL; }
    pthread_mutex_unlock(&mu);
    puts0(bpCOMSTS, r ? "00" : "");
    puts0(bpERRSEN, r ? "00" : "");
    put(bpResDATA, r ? r->data : "", r ? r->len : 0);
    free(r);
    return r ? 0 : ERR_TIMEOUT;
}

/* ---- data ---- */
static short sendraw(short iPortNo, const unsigned char *d, short n)
{
    LOCKPORT(iPortNo);
    if (n < 0 || (!d && n > 0)) RET(ERR_PARAM);
    echo(p, d, n);
    RET(0);
}

short crwSendDataWR(short iPortNo, int lTimeOut, short iDSRCheck, const unsigned char *lpData, short iDataLength)
{
    (void)lTimeOut; (void)iDSRCheck;
    return sendraw(iPortNo, lpData, iDataLength);
}

short crwSendDataQR(short iPortNo, int lTimeOut, short iDSRCheck, const unsigned char *lpData, short iDataLength)
{
    (void)lTimeOut; (void)iDSRCheck;
    return sendraw(iPortNo, lpData, iDataLength);
}

short crwSendBinaryDataQR(short iPortNo, int lTimeOut, short iDSRCheck, short iCTSCheck, const unsigned char *lpData, short iDataLength)
{
    (void)lTimeOut; (void)iDSRCheck; (void)iCTSCheck;
    return sendraw(iPortNo, lpData, iDataLength);
}

/* the reply is handed back at once and never reaches the receive buffer (no EV_RXCHAR) */
short crwSendDataRR(short iPortNo, short iRetryCount, int lTimeOut, short iDSRCheck, const unsigned char *lpData, short iDataLength, BSTR *bpResDATA, short *piDataLength)
{
    (void)iRetryCount; (void)lTimeOut; (void)iDSRCheck;
    LOCKPORT(iPortNo);
    if (iDataLength < 0 || (!lpData && iDataLength > 0)) RET(ERR_PARAM);
    post(p, K_COMM, EV_TXEMPTY);
    pthread_mutex_unlock(&mu);
    put(bpResDATA, lpData, iDataLength);
    putlen(piDataLength, iDataLength);
    return 0;
}

short crwReceiveData(short iPortNo, short iDSRCheck, BSTR *bpResDATA, short *piDataLength)
{
    (void)iDSRCheck;
    LOCKPORT(iPortNo);
    int n = p->rxn > 32767 ? 32767 : p->rxn;
    put(bpResDATA, p->rx, n);
    putlen(piDataLength, n);
    rxdrop(p, n);
    RET(n ? 0 : ERR_TIMEOUT);
}

short crwReceiveBinaryData(short iPortNo, int lTimeOut, short iDSRCheck, unsigned char *lpData, short iDataLength, short *piDataLength)
{
    (void)iDSRCheck;
    LOCKPORT(iPortNo);
    if (iDataLength < 0 || (!lpData && iDataLength > 0)) RET(ERR_PARAM);
    if (!(p = waitfor(iPortNo, lTimeOut, hasrx))) RET(ERR_PORT);
    int n = p->rxn < iDataLength ? p->rxn : iDataLength;
    if (n) memcpy(lpData, p->rx, n);
    putlen(piDataLength, n);
    int got = p->rxn > 0;
    rxdrop(p, n);
    RET(got ? 0 : ERR_TIMEOUT);
}

int crwComRXBufferClear(short iPortNo)
{
    LOCKPORT(iPortNo);
    p->rxn = 0;
    RET(0);
}

/* ---- BCC frames: STX data ETX BCC, BCC = XOR of data and ETX ---- */
short crwSendDataBCC(short iPortNo, short iACKCheck, short iRetryCount, int lTimeOut, short iDSRCheck, const unsigned char *lpData, short iDataLength)
{
    (void)iACKCheck; (void)iRetryCount; (void)lTimeOut; (void)iDSRCheck;
    LOCKPORT(iPortNo);
    if (iDataLength < 0 || (!lpData && iDataLength > 0)) RET(ERR_PARAM);
    unsigned char *f = malloc(iDataLength + 3), x = ETX;
    f[0] = STX;
    for (int i = 0; i < iDataLength; i++) x ^= f[i + 1] = lpData[i];
    f[iDataLength + 1] = ETX;
    f[iDataLength + 2] = x;
    echo(p, f, iDataLength + 3);
    free(f);
    RET(0);
}

short crwReceiveDataBCC(short iPortNo, short iACKResponse, int lTimeOut, short iDSRCheck, BSTR *bpResDATA, short *piDataLength)
{
    (void)iACKResponse; (void)iDSRCheck;
    LOCKPORT(iPortNo);
    if (!(p = waitfor(iPortNo, lTimeOut, hasframe))) RET(ERR_PORT);
    int s, t, dn = 0;
    unsigned char *d = NULL;
    if (!findframe(p, &s, &t)) {
        put(bpResDATA, "", 0);
        putlen(piDataLength, 0);
        RET(ERR_TIMEOUT);
    }
    int ok = bccok(p, s, t);
    takeframe(p, s, t, &d, &dn);
    put(bpResDATA, ok ? d : (unsigned char *)"", ok ? dn : 0);
    putlen(piDataLength, ok ? dn : 0);
    free(d);
    RET(ok ? 0 : ERR_BCC);
}

/* ---- event procedure registration (NULL procedure cancels) ---- */
static short reg(short iPortNo, Reg *(*which)(Port *), int kind, void *proc, int pParam, int lEvent)
{
    LOCKPORT(iPortNo);
    Reg *r = which(p);
    r->proc = proc; r->param = pParam; r->mask = lEvent;
    /* what is already waiting is raised right after registration */
    if (proc && ((kind == K_RSP && p->rh) || (kind == K_BCC && hasframe(p)))) post(p, kind, 0);
    if (proc && kind == K_COMM && p->rxn) post(p, kind, EV_RXCHAR);
    RET(0);
}
static Reg *rsp(Port *p) { return &p->rsp; }
static Reg *bcc(Port *p) { return &p->bcc; }
static Reg *comm(Port *p) { return &p->comm; }

short crwSetResponseEventProc(short iPortNo, short iRecMode, int lTimeOut, RspProc proc, int pParam, int lEvent)
{
    (void)iRecMode; (void)lTimeOut;
    return reg(iPortNo, rsp, K_RSP, (void *)proc, pParam, lEvent);
}

short crwSetReceiveDataBCCEventProc(short iPortNo, short iACKResponse, int lTimeOut, RspProc proc, int pParam, int lEvent)
{
    (void)iACKResponse; (void)lTimeOut;
    return reg(iPortNo, bcc, K_BCC, (void *)proc, pParam, lEvent);
}

short crwSetCommEventProc(short iPortNo, CommProc proc, int pParam, int lEvent)
{
    return reg(iPortNo, comm, K_COMM, (void *)proc, pParam, lEvent);
}

/* ---- file sends: the device accepts the chunks and counts them ---- */
static short filesend(short iPortNo, int bufsize, const char *path, BSTR *sts, BSTR *err)
{
    pthread_mutex_lock(&mu);
    int open = port(iPortNo) != NULL;
    pthread_mutex_unlock(&mu);
    if (!open) return ERR_PORT;
    if (bufsize <= 0 || !path) return ERR_PARAM;
    char *f = strdup(path);
    for (char *c = f; *c; c++) if (*c == '\\') *c = '/';
    FILE *fp = fopen(f, "rb");
    free(f);
    if (!fp) return ERR_PARAM;
    unsigned char *b = malloc(bufsize);
    while (fread(b, 1, bufsize, fp) > 0) ;
    free(b);
    fclose(fp);
    puts0(sts, "00");
    puts0(err, "00");
    return 0;
}

short crwIBBinarySend(short iPortNo, short iRetryCount, short iDSRCheck, short iCTSCheck, short iWidth, short iHeith, short iStartX, int lTimeOut, int lComBufferSize, const char *strPathFileName, BSTR *COMSTS, BSTR *ERRSEN)
{
    (void)iRetryCount; (void)iDSRCheck; (void)iCTSCheck; (void)iWidth; (void)iHeith; (void)iStartX; (void)lTimeOut;
    return filesend(iPortNo, lComBufferSize, strPathFileName, COMSTS, ERRSEN);
}

short crwPIDataSend(short iPortNo, short iRetryCount, short iDSRCheck, short iCTSCheck, short iWidth, short iHeith, short iStartX, short iStartY, int lTimeOut, int lComBufferSize, const char *strPathFileName, BSTR *COMSTS, BSTR *ERRSEN)
{
    (void)iRetryCount; (void)iDSRCheck; (void)iCTSCheck; (void)iWidth; (void)iHeith; (void)iStartX; (void)iStartY; (void)lTimeOut;
    return filesend(iPortNo, lComBufferSize, strPathFileName, COMSTS, ERRSEN);
}

/* ---- conversions ---- */
static int hexv(int c)
{
    return c >= '0' && c <= '9' ? c - '0' : c >= 'A' && c <= 'F' ? c - 'A' + 10 : c >= 'a' && c <= 'f' ? c - 'a' + 10 : -1;
}
/* n hex digits at s, -1 when malformed */
static long hexn(const char *s, int n)
{
    long v = 0;
    for (int i = 0; i < n; i++) {
        int h = hexv((unsigned char)s[i]);
        if (h < 0) return -1;
        v = v * 16 + h;
    }
    return v;
}

BSTR crwCharCodeConv(short lConvMode, const char *csQConvStr)
{
    const char *s = csQConvStr ? csQConvStr : "";
    int n = (int)strlen(s), k = 0;
    char *o = malloc(4 * (size_t)n + 1);
    uint16_t *u = malloc(sizeof(uint16_t) * (2 * (size_t)n + 1));
    int bad = 0;
    if (lConvMode == 0) {
        for (int i = 0; i < n; i++) k += sprintf(o + k, "%02X", (unsigned char)s[i]);
    } else if (lConvMode == 1) {
        bad = n % 2;
        for (int i = 0; !bad && i < n; i += 2) { long v = hexn(s + i, 2); bad = v < 0; o[k++] = (char)v; }
    } else if (lConvMode == 2) {
        int m = u8to16((const unsigned char *)s, n, u);
        bad = m < 0;
        for (int i = 0; i < m; i++) k += sprintf(o + k, "%04X", u[i]);
    } else if (lConvMode == 3) {
        bad = n % 4;
        for (int i = 0; !bad && i < n; i += 4) {
            long c = hexn(s + i, 4);
            if (c >= 0xD800 && c < 0xDC00 && i + 8 <= n) {
                long c2 = hexn(s + i + 4, 4);
                if (c2 >= 0xDC00 && c2 < 0xE000) { c = 0x10000 + ((c - 0xD800) << 10) + (c2 - 0xDC00); i += 4; }
            }
            if (c < 0 || (c >= 0xD800 && c < 0xE000)) { bad = 1; break; }
            if (c < 0x80) o[k++] = (char)c;
            else if (c < 0x800) { o[k++] = (char)(0xC0 | c >> 6); o[k++] = (char)(0x80 | (c & 0x3F)); }
            else if (c < 0x10000) { o[k++] = (char)(0xE0 | c >> 12); o[k++] = (char)(0x80 | (c >> 6 & 0x3F)); o[k++] = (char)(0x80 | (c & 0x3F)); }
            else { o[k++] = (char)(0xF0 | c >> 18); o[k++] = (char)(0x80 | (c >> 12 & 0x3F)); o[k++] = (char)(0x80 | (c >> 6 & 0x3F)); o[k++] = (char)(0x80 | (c & 0x3F)); }
        }
    } else bad = 1;
    BSTR b = mkbstr(o, bad ? 0 : k);
    free(o); free(u);
    return b;
}

/* JIS X 0208 <-> Shift_JIS: mode 0 JIS -> Shift-JIS, mode 1 Shift-JIS -> JIS */
BSTR crwJISconvSJIS(short iJConvMode, const char *csQConvStr)
{
    long v = csQConvStr && strlen(csQConvStr) == 4 ? hexn(csQConvStr, 4) : -1;
    int a = (int)(v >> 8) & 0xFF, b = (int)v & 0xFF, x, y;
    char o[8];
    if (v < 0) return mkbstr("", 0);
    if (iJConvMode == 0) {
        if (a < 0x21 || a > 0x7E || b < 0x21 || b > 0x7E) return mkbstr("", 0);
        x = ((a + 1) >> 1) + (a <= 0x5E ? 0x70 : 0xB0);
        y = b + (a & 1 ? (b >= 0x60 ? 0x20 : 0x1F) : 0x7E);
    } else if (iJConvMode == 1) {
        if (!((a >= 0x81 && a <= 0x9F) || (a >= 0xE0 && a <= 0xEF)) || b < 0x40 || b > 0xFC || b == 0x7F)
            return mkbstr("", 0);
        x = (a - (a <= 0x9F ? 0x70 : 0xB0)) * 2;
        if (b >= 0x9F) y = b - 0x7E;
        else { x--; y = b - (b >= 0x80 ? 0x20 : 0x1F); }
    } else return mkbstr("", 0);
    sprintf(o, "%02X%02X", x, y);
    return mkbstr(o, 4);
}
