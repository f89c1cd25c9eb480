/*
 * STAND-IN for the printer maker's native library EpsonFiscalInterface.dll and for the fiscal
 * printer behind it. Neither can be had here, so this small library plays both: a simulated
 * printer held in memory that answers every call the program makes (src/FiscalPrinter.vb,
 * `Declare ... Lib "EpsonFiscalInterface.dll"`) from its own state, and changes that state as the
 * calls ask. It is not the maker's library and knows nothing of the real wire protocol.
 *
 * Settings, read once from the environment:
 *   EPSON_STANDIN_PORT   the port the printer hangs on: "0" (USB, default) or a COM number
 *   EPSON_STANDIN_SPEED  the printer's speed on a COM port (default 115200)
 *   EPSON_STANDIN_PAPER  the file that receives what the printer prints (default paper.txt)
 * The communication log goes to EpsonFiscalInterface.log in the current folder.
 *
 * Build: gcc -shared -fPIC -o libEpsonFiscalInterface.so EpsonFiscalInterface.c
 */
#include <ctype.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <time.h>

#define MAX_FIELDS 64
#define BLOCK 1024

/* Return codes of the library itself (IsDLLlowLevelCommunicationError in Main.Principal.vb). */
#define DLL_DEVICE_NOT_FOUND 0x1000001
#define DLL_PORT_NOT_AVAILABLE 0x1000002
#define DLL_ALREADY_CONNECTED 0x1000003
#define DLL_TIMEOUT 0x1000006
#define DLL_NOT_CONNECTED 0x1000007

/* Printer return codes (ReturnCodeString in FiscalPrinter.vb). */
#define RC_STATE 0x101
#define RC_UNKNOWN 0x202
#define RC_EXCESS 0x203
#define RC_DEFECT 0x204
#define RC_NUMERIC 0x208
#define RC_EXTENSION 0x211
#define RC_EVENTS_SEQ 0x251
#define RC_CERT_SEQ 0x436
#define RC_CERT_TYPE 0x43A
#define RC_CERT_INVALID 0x43B
#define RC_SAF_SEQ 0x441
#define RC_CAF_XML 0x450
#define RC_NO_SBF 0x453
#define RC_DATE 0x502
#define RC_VAT_TYPE 0x507
#define RC_LINE 0x508
#define RC_LOGO 0x513
#define RC_AUDIT_EMPTY 0x604
#define RC_NO_MORE_DATA 0x80A
#define RC_NOT_DOWNLOADED 0x404
#define RC_EMPTY_PERIOD 0x807
#define DLL_NO_FOLDER 0x2000001
#define RC_DOC_TYPE 0x810
#define RC_DOC_MISSING 0x812
#define RC_DOWNLOAD_PENDING 0x817
#define RC_VAT_RATE 0x910
#define RC_IP 0x7002
#define RC_MASK 0x7003
#define RC_GATEWAY 0x7004

typedef struct { int number; char date[7]; int downloaded, confirmed; } ZClosure;
typedef struct { int code, number, z; char *text; } StoredDoc;

/* ---- the printer's state ---- */
static int loaded, connected, port_speed, printer_speed = 115200, next_speed;
static char port[64], printer_port[64] = "0", paper_path[1024] = "paper.txt";
static long clock_offset;
static int mode = 2, tech_mode, day_open, drawer_open, pid_usb;
static const char *serial = "X9A0000001", *serial_date = "010325";
static const char *fiscal_name = "COMERCIO DE PRUEBA S.A.", *cuit = "30712345671", *pos = "0001";
static char vat_letter[2], vat_sub[2], vat_rate[5], fiscalization_date[7];
static int fiscalizations, defiscalizations, downloads;
static ZClosure zs[2000];
static int z_count;
static const int z_capacity = 2000;
static StoredDoc *docs;
static int doc_count;
static int next_number[200];
static char headers[21][256], trailers[11][256], shop_lines[9][256];
static char *events;
/* document in progress */
static int doc_kind, doc_code, doc_items;
static long doc_total;
static char *doc_text;
/* X report: documents since the last X or Z; the day's documents, since the last Z */
static int x_docs, day_docs;
static long x_total;
/* preferences, printer settings */
static int prefs[0x11][2], payment_summary, intel_cut, font_b, density = 1;
static char pref_text[0x11][256];
/* each type's payment code; a printer holds one from the start */
static char pref_code[0x11][8] = { [0x0A] = "8", [0x0B] = "8", [0x0D] = "8", [0x0E] = "8", [0x10] = "8" };
static int dhcp;
static char ip[16] = "127.0.0.1", mask[16] = "255.0.0.0", gateway[16] = "127.0.0.1";
static int pendrive_auto;
static char *pendrive_file, *pendrive_new;
static size_t pendrive_len, pendrive_new_len;
static int logo_loaded;
/* certificates */
static char cf_from[7], cf_to[7], afip_from[7], afip_to[7];
static char *cf_text, *cert_new;
static int cert_loading = -1;
/* block downloads (events, SAF, SBF, certificates, reprint) */
static char *block_text;
static size_t block_pos;
static int block_cmd;
/* CAF upload */
static char *caf;
static int caf_loading;
/* last answer */
static int last_rc, last_fiscal, last_printer;
static char *fields[MAX_FIELDS];
static int field_count;
/* log */
static FILE *log_file;

static char *dup(const char *s) { char *r = malloc(strlen(s) + 1); strcpy(r, s); return r; }

static void append(char **buf, const char *fmt, ...) {
    va_list ap;
    char tmp[4096];
    va_start(ap, fmt);
    vsnprintf(tmp, sizeof tmp, fmt, ap);
    va_end(ap);
    size_t old = *buf ? strlen(*buf) : 0;
    *buf = realloc(*buf, old + strlen(tmp) + 1);
    strcpy(*buf + old, tmp);
}

static void append_raw(char **buf, const char *s) {
    size_t old = *buf ? strlen(*buf) : 0;
    *buf = realloc(*buf, old + strlen(s) + 1);
    strcpy(*buf + old, s);
}

static time_t now(void) { return time(NULL) + clock_offset; }

static void fmt_time(const char *f, char *out, size_t n) {
    time_t t = now();
    strftime(out, n, f, localtime(&t));
}

static void ddmmyy_plus_years(char *out, int years) {
    time_t t = now();
    struct tm tm = *localtime(&t);
    tm.tm_year += years;
    strftime(out, 7, "%d%m%y", &tm);
}

static void load(void) {
    if (loaded) return;
    loaded = 1;
    const char *v;
    if ((v = getenv("EPSON_STANDIN_PORT")) && *v) snprintf(printer_port, sizeof printer_port, "%s", v);
    if ((v = getenv("EPSON_STANDIN_SPEED")) && *v) printer_speed = atoi(v);
    if ((v = getenv("EPSON_STANDIN_PAPER")) && *v) snprintf(paper_path, sizeof paper_path, "%s", v);
    strcpy(afip_from, "010125");
    strcpy(afip_to, "010130");
    /* the controller's (CF) certificate of a printer fresh from the box has expired: renew it */
    strcpy(cf_from, "010122");
    strcpy(cf_to, "010124");
    cf_text = dup("-----BEGIN CERTIFICATE-----\nCF X9A0000001 2022\n-----END CERTIFICATE-----\n");
}

static void paper(const char *text) {
    FILE *f = fopen(paper_path, "a");
    if (!f) return;
    fputs(text, f);
    fclose(f);
}

static void event(const char *fmt, ...) {
    va_list ap;
    char tmp[512], when[32];
    va_start(ap, fmt);
    vsnprintf(tmp, sizeof tmp, fmt, ap);
    va_end(ap);
    fmt_time("%d/%m/%y %H:%M:%S", when, sizeof when);
    append(&events, "%s %s\r\n", when, tmp);
}

/* ---- answers ---- */
static void clear_fields(void) {
    for (int i = 0; i < field_count; i++) free(fields[i]);
    field_count = 0;
}

static void field(const char *fmt, ...) {
    va_list ap;
    char tmp[4096];
    va_start(ap, fmt);
    vsnprintf(tmp, sizeof tmp, fmt, ap);
    va_end(ap);
    if (field_count < MAX_FIELDS) fields[field_count++] = dup(tmp);
}

static void big_field(const char *s) { if (field_count < MAX_FIELDS) fields[field_count++] = dup(s); }

static time_t ddmmyy_time(const char *d) {
    struct tm tm = {0};
    if (sscanf(d, "%2d%2d%2d", &tm.tm_mday, &tm.tm_mon, &tm.tm_year) != 3) return 0;
    tm.tm_mon -= 1;
    tm.tm_year += 100;
    tm.tm_isdst = -1;
    return mktime(&tm);
}

/* a certificate is valid from its first day to the end of its last */
static int in_force(const char *from, const char *to) {
    time_t t = now();
    return ddmmyy_time(from) <= t && t < ddmmyy_time(to) + 86400;
}

static int fiscal_status(void) {
    int certs_bad = !in_force(cf_from, cf_to) || !in_force(afip_from, afip_to);
    return (mode << 14) | (certs_bad << 13) | (tech_mode << 12) | (day_open << 7) | (doc_kind & 0xF);
}

static int printer_status(void) { return drawer_open << 12; }

static void answer(int rc) {
    last_rc = rc;
    last_fiscal = fiscal_status();
    last_printer = printer_status();
    if (rc) clear_fields();
}

/* ---- documents ---- */
static const char *kind_name(int code) {
    switch (code) {
    case 81: return "TIQUE FACTURA A";
    case 82: return "TIQUE FACTURA B";
    case 83: return "TIQUE";
    case 110: return "TIQUE NOTA DE CREDITO";
    case 112: return "TIQUE NOTA DE CREDITO A";
    case 113: return "TIQUE NOTA DE CREDITO B";
    case 115: return "TIQUE NOTA DE DEBITO A";
    case 116: return "TIQUE NOTA DE DEBITO B";
    case 910: return "DOCUMENTO NO FISCAL HOMOLOGADO";
    default: return "REPORTE";
    }
}

static void doc_header(const char *title, int number) {
    char when[32];
    fmt_time("%d/%m/%Y %H:%M:%S", when, sizeof when);
    free(doc_text);
    doc_text = NULL;
    append(&doc_text, "========================================\n");
    for (int i = 1; i <= 20; i++)
        if (headers[i][0]) append(&doc_text, "%s\n", headers[i]);
    append(&doc_text, "%s\nCUIT %s\n", fiscal_name, cuit);
    if (mode != 3) append(&doc_text, "*** MODO ENTRENAMIENTO ***\n");
    if (number) append(&doc_text, "%s  Nro %s-%08d\n", title, pos, number);
    else append(&doc_text, "%s\n", title);
    append(&doc_text, "%s\n----------------------------------------\n", when);
}

static void doc_footer(void) {
    for (int i = 1; i <= 10; i++)
        if (trailers[i][0]) append(&doc_text, "%s\n", trailers[i]);
    append(&doc_text, "========================================\n");
    paper(doc_text);
}

/* A report is a document with no number that goes straight to paper. */
static void report(const char *title, const char *body) {
    doc_header(title, 0);
    append_raw(&doc_text, body);
    doc_footer();
    free(doc_text);
    doc_text = NULL;
}

static void store_doc(int code, int number) {
    docs = realloc(docs, sizeof *docs * (doc_count + 1));
    docs[doc_count].code = code;
    docs[doc_count].number = number;
    docs[doc_count].z = z_count + 1;
    docs[doc_count].text = dup(doc_text);
    doc_count++;
}

static int open_doc(int kind, int code) {
    if (doc_kind) return RC_STATE;
    doc_kind = kind;
    doc_code = code;
    doc_items = 0;
    doc_total = 0;
    day_open = 1;
    doc_header(kind_name(code), next_number[code % 200] + 1);
    return 0;
}

static long parse_fixed(const char *s) { return strtol(s, NULL, 10); }

static int item(int kind, char **f) {
    if (doc_kind != kind) return RC_STATE;
    long qty = parse_fixed(f[5]), price = parse_fixed(f[6]);
    long amount = qty * price / 10000;
    for (int i = 0; i < 4; i++)
        if (f[i][0]) append(&doc_text, "%s\n", f[i]);
    append(&doc_text, "%-20s %ld.%04ld x %ld.%02ld  IVA %.2s,%.2s%%\n", f[4], qty / 10000, qty % 10000,
           price / 100, price % 100, f[7], f[7] + 2);
    append(&doc_text, "%30s %ld.%02ld\n", "", amount / 100, amount % 100);
    doc_items++;
    doc_total += amount;
    return 0;
}

static int close_doc(int kind) {
    if (doc_kind != kind) return RC_STATE;
    int number = ++next_number[doc_code % 200];
    append(&doc_text, "----------------------------------------\nTOTAL %34ld.%02ld\n", doc_total / 100, doc_total % 100);
    doc_footer();
    store_doc(doc_code, number);
    x_docs++;
    day_docs++;
    x_total += strstr(kind_name(doc_code), "CREDITO") ? -doc_total : doc_total;
    event("Cierre de %s Nro %08d", kind_name(doc_code), number);
    doc_kind = 0;
    field("%d", number);
    return 0;
}

static int cancel_doc(int kind) {
    if (doc_kind != kind) return 0;
    append(&doc_text, "*** CANCELADO ***\n");
    doc_footer();
    event("Cancelación de %s", kind_name(doc_code));
    doc_kind = 0;
    return 0;
}

static int z_close(void) {
    if (doc_kind) return RC_STATE;
    if (z_count >= z_capacity) return 0x803;
    char body[512], when[8];
    fmt_time("%d%m%y", when, sizeof when);
    ZClosure *z = &zs[z_count++];
    z->number = z_count;
    strcpy(z->date, when);
    snprintf(body, sizeof body, "CIERRE Z Nro %04d\nDocumentos en la jornada: %d\n", z_count, day_docs);
    report("INFORME DIARIO DE CIERRE Z", body);
    day_open = 0;
    x_docs = day_docs = 0;
    x_total = 0;
    event("Cierre Z Nro %04d", z_count);
    return 0;
}

static int audit(int mod, int from, int to) {
    char *body = NULL;
    int found = 0;
    for (int i = 0; i < z_count; i++) {
        if (zs[i].number < from || zs[i].number > to) continue;
        found++;
        append(&body, "Cierre Z %04d  %.2s/%.2s/%.2s\n", zs[i].number, zs[i].date, zs[i].date + 2, zs[i].date + 4);
        if (mod == 500)
            for (int d = 0; d < doc_count; d++)
                if (docs[d].z == zs[i].number) append(&body, "   %s Nro %08d\n", kind_name(docs[d].code), docs[d].number);
    }
    if (!found) { free(body); return RC_AUDIT_EMPTY; }
    report(mod == 500 ? "AUDITORIA DETALLADA" : "AUDITORIA RESUMIDA", body);
    free(body);
    return 0;
}

/* ---- block downloads: field 1 the next piece, field 2 "S" while more remains ---- */
static void block_start(int cmd, const char *text) {
    free(block_text);
    block_text = dup(text ? text : "");
    block_pos = 0;
    block_cmd = cmd;
}

static int block_next(int cmd) {
    if (block_cmd != cmd || !block_text) return RC_STATE;
    size_t len = strlen(block_text), n = len - block_pos < BLOCK ? len - block_pos : BLOCK;
    char *piece = malloc(n + 1);
    memcpy(piece, block_text + block_pos, n);
    piece[n] = 0;
    block_pos += n;
    big_field(piece);
    free(piece);
    field(block_pos < len ? "S" : "N");
    return 0;
}

static int block_end(int cmd) {
    if (block_cmd != cmd) return RC_STATE;
    block_cmd = 0;
    return 0;
}

static const char b64[] = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789+/";

static char *base64(const char *s) {
    size_t n = strlen(s);
    char *out = malloc(n * 4 / 3 + 8), *o = out;
    for (size_t i = 0; i < n; i += 3) {
        unsigned v = (unsigned char)s[i] << 16 | (i + 1 < n ? (unsigned char)s[i + 1] << 8 : 0) | (i + 2 < n ? (unsigned char)s[i + 2] : 0);
        *o++ = b64[v >> 18 & 63];
        *o++ = b64[v >> 12 & 63];
        *o++ = i + 1 < n ? b64[v >> 6 & 63] : '=';
        *o++ = i + 2 < n ? b64[v & 63] : '=';
    }
    *o = 0;
    return out;
}

static int valid_quad(const char *s) {
    int parts = 0, digits = 0, value = 0;
    for (; ; s++) {
        if (isdigit((unsigned char)*s)) {
            value = value * 10 + *s - '0';
            if (++digits > 3 || value > 255) return 0;
        } else if (*s == '.' || *s == 0) {
            if (!digits) return 0;
            parts++;
            digits = value = 0;
            if (!*s) break;
        } else return 0;
    }
    return parts == 4;
}

static int is_digits(const char *s, size_t n) {
    if (strlen(s) != n) return 0;
    for (size_t i = 0; i < n; i++)
        if (!isdigit((unsigned char)s[i])) return 0;
    return 1;
}

/* ---- transaction memory downloads ---- */
static long yymmdd(const char *ddmmyy) {
    return atol(ddmmyy + 4) * 10000 + (ddmmyy[2] - '0') * 1000 + (ddmmyy[3] - '0') * 100 + (ddmmyy[0] - '0') * 10 + (ddmmyy[1] - '0');
}

/* from and to are ddMMyy numbers, so 51226 is 05/12/26 */
static int in_date_range(const char *date, long from, long to) {
    char a[8], b[8];
    snprintf(a, sizeof a, "%06ld", from);
    snprintf(b, sizeof b, "%06ld", to);
    return yymmdd(a) <= yymmdd(date) && yymmdd(date) <= yymmdd(b);
}

/* a Z closure within a range of Z numbers, or else of ddMMyy dates */
static int z_in_range(const ZClosure *z, int by_z, long from, long to) {
    return by_z ? z->number >= from && z->number <= to : in_date_range(z->date, from, to);
}

/* Writes the reports of the Z closures first..last (indexes into zs) and marks them downloaded. */
static int write_reports(const char *path, const char *from, const char *to, int *chosen, int n) {
    struct stat st;
    if (!path || stat(path, &st) || !S_ISDIR(st.st_mode)) return DLL_NO_FOLDER;
    if (!n) return RC_EMPTY_PERIOD;
    static const char *kinds[] = {"CTD", "RTZ"};
    for (int k = 0; k < 2; k++) {
        char name[2048];
        snprintf(name, sizeof name, "%s/%s_%s_%s_%s.txt", path, serial, from, to, kinds[k]);
        FILE *out = fopen(name, "w");
        if (!out) return DLL_NO_FOLDER;
        fprintf(out, "%s\nImpresora fiscal TM-T900FA  Serie %s  CUIT %s  Punto de venta %s\nRango: %s a %s\n",
                k ? "REPORTE RESUMEN DE TOTALES" : "REPORTE DE COMPROBANTES", serial, cuit, pos, from, to);
        for (int c = 0; c < n; c++) {
            ZClosure *z = &zs[chosen[c]];
            int count = 0;
            fprintf(out, "Cierre Z %04d  %.2s/%.2s/%.2s\n", z->number, z->date, z->date + 2, z->date + 4);
            for (int d = 0; d < doc_count; d++) {
                if (docs[d].z != z->number) continue;
                count++;
                if (!k) fprintf(out, "   %s Nro %s-%08d\n", kind_name(docs[d].code), pos, docs[d].number);
            }
            if (k) fprintf(out, "   Documentos: %d\n", count);
            z->downloaded = 1;
        }
        fclose(out);
    }
    downloads++;
    event("Descarga %s a %s", from, to);
    return 0;
}

/* ---- commands ---- */
typedef struct { int cmd, fields; } Arity;
static const Arity arity[] = {
    {0x0001, 0}, {0x000A, 0}, {0x000F, 0}, {0x0210, 0}, {0x020A, 0}, {0x020B, 0}, {0x0240, 0},
    {0x0250, 0}, {0x0251, 0}, {0x0252, 0}, {0x0253, 0}, {0x0402, 0}, {0x0410, 0}, {0x0411, 0},
    {0x0412, 0}, {0x0413, 0}, {0x0433, 0}, {0x0436, 0}, {0x0437, 1}, {0x0438, 0}, {0x0439, 0},
    {0x043A, 1}, {0x043B, 0}, {0x043C, 0}, {0x043D, 0}, {0x0440, 0}, {0x0441, 0}, {0x0442, 0},
    {0x0443, 0}, {0x0450, 0}, {0x0451, 1}, {0x0452, 0}, {0x0453, 0}, {0x0501, 2}, {0x0502, 0},
    {0x0504, 5}, {0x0505, 1}, {0x0507, 0}, {0x0508, 2}, {0x0509, 1}, {0x050A, 2}, {0x050B, 1},
    {0x050E, 1}, {0x050F, 0}, {0x0533, 0}, {0x0552, 0}, {0x0553, 0}, {0x05C1, 3}, {0x05C2, 0},
    {0x0701, 1}, {0x0702, 0}, {0x0707, 0}, {0x0760, 0}, {0x0761, 0}, {0x0770, 0}, {0x0771, 0},
    {0x0777, 1}, {0x0778, 0}, {0x0801, 0}, {0x0802, 0}, {0x0803, 0}, {0x080A, 1}, {0x0816, 0},
    {0x08F0, 2}, {0x08F4, 0}, {0x08F5, 0}, {0x08F6, 0}, {0x0915, 0}, {0x0923, 1}, {0x0925, 0},
    {0x0930, 0}, {0x0931, 1}, {0x0932, 0}, {0x0933, 0}, {0x0941, 2}, {0x0942, 2}, {0x0972, 0},
    {0x0A01, 0}, {0x0A02, 15}, {0x0A06, 7}, {0x0A07, 0}, {0x0A08, 2}, {0x0A09, 0},
    {0x0B01, 12}, {0x0B02, 15}, {0x0B06, 6}, {0x0B07, 0}, {0x0B08, 2}, {0x0B09, 0},
    {0x0D01, 12}, {0x0D02, 15}, {0x0D05, 7}, {0x0D06, 7}, {0x0D07, 0}, {0x0D08, 0}, {0x0D09, 0},
    {0x0E30, 36}, {0x0E06, 0}, {0x0E08, 0}, {0x0E09, 0}, {0x1007, 0}, {0x1008, 0}, {0x1009, 0},
};

/* Preferences: the bit of each option in the Set extension is the field number, less one, of
 * the Get answer (SetTckPref / GetTckPref and their siblings in FiscalPrinter.vb). */
static int pref_slot(int cmd) { return (cmd >> 8) & 0x1F; }

static int run(int cmd, int ext, char **f, int nf) {
    char buf[4096];
    switch (cmd) {
    case 0x0001: return 0;
    case 0x000A: {
        static const int speeds[] = {38400, 19200, 9600, 57600, 115200};
        if (ext > 4) return RC_EXTENSION;
        next_speed = speeds[ext];
        event("Velocidad %d", next_speed);
        return 0;
    }
    case 0x000F: pid_usb = ext; event("PID USB %d", ext); return 0;
    case 0x0210:
        report("TIQUE TECNICO", "Prueba de impresión\n");
        return 0;
    case 0x020A:
        if (ext & 1) {
            snprintf(buf, sizeof buf, "Equipo: Jano 1.2\nMecanismo: TM-T900FA\nSerie: %s\n", serial);
            report("DATOS DEL EQUIPO", buf);
        }
        {
            long used = 0;
            for (int i = 0; i < doc_count; i++) used += (long)strlen(docs[i].text);
            field("Jano"); field("54"); field("1"); field("2"); field("7"); field("T900"); field("TM-T900FA");
            /* sizes in KB */
            field("01"); field("2097152"); field("01"); field("01"); field("S"); field("0");
            field("%ld", (2147483648L - used) / 1024); field("%d", 100000 - doc_count);
        }
        return 0;
    case 0x020B:
        field("%d", z_count); field("%d", downloads); field("%d", fiscalizations); field("%d", defiscalizations);
        field("%d", z_capacity - z_count);
        return 0;
    case 0x0240:
        field(in_force(afip_from, afip_to) ? "S" : "N"); field("%s", afip_from); field("%s", afip_to);
        field(in_force(cf_from, cf_to) ? "S" : "N"); field("%s", cf_from); field("%s", cf_to);
        return 0;
    case 0x0250: block_start(0x251, events); return 0;
    case 0x0251: return block_next(0x251) ? RC_EVENTS_SEQ : 0;
    case 0x0252: return block_end(0x251) ? RC_EVENTS_SEQ : 0;
    case 0x0402:
        if (ext & 1) {
            snprintf(buf, sizeof buf, "Número de serie: %s\nFecha: %.2s/%.2s/20%.2s\n", serial, serial_date, serial_date + 2, serial_date + 4);
            report("REPORTE DE SERIALIZACION", buf);
        }
        field("%s", serial); field("%s", serial_date);
        return 0;
    case 0x0410:
        if (mode == 3) {
            mode = 2;
            defiscalizations++;
            snprintf(buf, sizeof buf, "Número de serie: %s\nBaja fiscal Nro %d\n", serial, defiscalizations);
            report("BAJA FISCAL", buf);
            event("Baja fiscal");
            return 0;
        }
        if (!defiscalizations) return RC_NO_SBF;
        {
            char when[8], text[512];
            fmt_time("%d%m%y", when, sizeof when);
            snprintf(text, sizeof text, "SBF\nSerie: %s\nCUIT: %s\nBajas: %d\nFecha: %s\n", serial, cuit, defiscalizations, when);
            char *enc = base64(text);
            block_start(0x411, enc);
            free(enc);
        }
        return 0;
    case 0x0411: return block_next(0x411);
    case 0x0412: return block_end(0x411);
    case 0x0436:
        if (ext != 0 && ext != 4 && ext != 8) return RC_CERT_TYPE;
        cert_loading = ext;
        free(cert_new);
        cert_new = dup("");
        return 0;
    case 0x0437:
        if (cert_loading < 0) return RC_CERT_SEQ;
        append_raw(&cert_new, f[0]);
        return 0;
    case 0x0438:
        if (cert_loading < 0) return RC_CERT_SEQ;
        if (!strstr(cert_new, "BEGIN CERTIFICATE")) { cert_loading = -1; return RC_CERT_INVALID; }
        if (cert_loading == 0) {
            free(cf_text);
            cf_text = cert_new;
            cert_new = NULL;
            ddmmyy_plus_years(cf_from, 0);
            ddmmyy_plus_years(cf_to, 2);
        }
        event("Carga de certificado %d", cert_loading);
        cert_loading = -1;
        return 0;
    case 0x043A:
        if (strcmp(f[0], "0") && strcmp(f[0], "1")) return RC_CERT_TYPE;
        if (!strcmp(f[0], "0")) {
            snprintf(buf, sizeof buf, "-----BEGIN CERTIFICATE-----\nAFIP %s\n-----END CERTIFICATE-----\n", cuit);
            block_start(0x43B, buf);
        } else block_start(0x43B, cf_text);
        return 0;
    case 0x043B: return block_next(0x43B);
    case 0x043C: return block_end(0x43B);
    case 0x0440: {
        char when[8], text[512];
        if (mode != 2) return RC_STATE;
        fmt_time("%d%m%y", when, sizeof when);
        snprintf(text, sizeof text, "SAF\nSerie: %s\nRazon social: %s\nCUIT: %s\nPunto de venta: %s\nFecha: %s\n",
                 serial, fiscal_name, cuit, pos, when);
        char *enc = base64(text);
        block_start(0x441, enc);
        free(enc);
        return 0;
    }
    case 0x0441: return block_next(0x441) ? RC_SAF_SEQ : 0;
    case 0x0442: return block_end(0x441) ? RC_SAF_SEQ : 0;
    case 0x0450:
        if (mode != 2) return RC_STATE;
        free(caf);
        caf = dup("");
        caf_loading = 1;
        return 0;
    case 0x0451:
        if (!caf_loading) return RC_STATE;
        append_raw(&caf, f[0]);
        return 0;
    case 0x0452:
        if (!caf_loading) return RC_STATE;
        caf_loading = 0;
        {
            /* the CAF is the authority's answer: base64 of a text that names this serial number */
            char *plain = NULL;
            size_t n = strlen(caf);
            unsigned v = 0;
            int bits = 0;
            for (size_t i = 0; i < n; i++) {
                const char *p = strchr(b64, caf[i]);
                if (caf[i] == '=' || caf[i] == '\r' || caf[i] == '\n') continue;
                if (!p) { free(plain); return RC_CAF_XML; }
                v = v << 6 | (unsigned)(p - b64);
                bits += 6;
                if (bits >= 8) {
                    char c[2] = {(char)(v >> (bits - 8) & 0xFF), 0};
                    bits -= 8;
                    append_raw(&plain, c);
                }
            }
            int ok = plain && strstr(plain, "CAF") && strstr(plain, serial);
            free(plain);
            if (!ok) return RC_CAF_XML;
        }
        mode = 3;
        fiscalizations++;
        fmt_time("%d%m%y", fiscalization_date, sizeof fiscalization_date);
        event("Alta fiscal");
        return 0;
    case 0x0501: {
        struct tm tm = {0};
        if (!is_digits(f[0], 6) || !is_digits(f[1], 6)) return RC_DATE;
        sscanf(f[0], "%2d%2d%2d", &tm.tm_mday, &tm.tm_mon, &tm.tm_year);
        sscanf(f[1], "%2d%2d%2d", &tm.tm_hour, &tm.tm_min, &tm.tm_sec);
        tm.tm_mon -= 1;
        tm.tm_year += 100;
        tm.tm_isdst = -1;
        clock_offset = (long)(mktime(&tm) - time(NULL));
        event("Cambio de fecha y hora %s %s", f[0], f[1]);
        return 0;
    }
    case 0x0502: {
        char d[8], t[8];
        fmt_time("%d%m%y", d, sizeof d);
        fmt_time("%H%M%S", t, sizeof t);
        field("%s", d); field("%s", t);
        return 0;
    }
    case 0x0504:
        if (!strchr("INMET", f[0][0]) || !f[0][0] || f[0][1]) return RC_VAT_TYPE;
        strcpy(vat_letter, f[0]);
        snprintf(vat_sub, sizeof vat_sub, "%s", f[0][0] == 'I' ? (f[1][0] ? f[1] : "0") : "");
        event("Responsabilidad IVA %s", f[0]);
        return 0;
    case 0x0505:
        if (!is_digits(f[0], 4)) return RC_VAT_RATE;
        strcpy(vat_rate, f[0]);
        event("Tasa de IVA %s", f[0]);
        return 0;
    case 0x0507:
        if (ext & 1) {
            snprintf(buf, sizeof buf, "Razón social: %s\nCUIT: %s\nPunto de venta: %s\nResponsabilidad IVA: %s\nTasa IVA: %s\nFecha de fiscalización: %s\n",
                     fiscal_name, cuit, pos, vat_letter, vat_rate, fiscalization_date);
            report("REPORTE DE FISCALIZACION", buf);
        }
        field("%s", fiscal_name); field("%s", cuit); field("%s", pos); field("%s", vat_letter);
        field("%s", vat_sub); field("%s", vat_rate); field("%s", fiscalization_date);
        return 0;
    case 0x0508: case 0x050A: case 0x0509: case 0x050B: {
        int n = atoi(f[0]), max = cmd <= 0x0509 ? 20 : 10;
        char (*lines)[256] = cmd <= 0x0509 ? headers : trailers;
        if (!is_digits(f[0], strlen(f[0])) || n < 1 || n > max) return RC_LINE;
        if (cmd & 1) { field("%s", lines[n]); return 0; }
        snprintf(lines[n], 256, "%s", f[1]);
        event("%s %d", cmd == 0x0508 ? "Encabezado" : "Cola", n);
        return 0;
    }
    case 0x050E:
        if (ext < 1 || ext > 8) return RC_LINE;
        snprintf(shop_lines[ext], 256, "%s", f[0]);
        event("Línea de establecimiento %d", ext);
        return 0;
    case 0x050F:
        if (ext < 1 || ext > 8) return RC_LINE;
        field("%s", shop_lines[ext]);
        return 0;
    case 0x0552: payment_summary = ext & 1; event("Arqueo de pagos %d", payment_summary); return 0;
    case 0x0553: field(payment_summary ? "S" : "N"); return 0;
    case 0x05C1:
        if (!valid_quad(f[0])) return RC_IP;
        if (!valid_quad(f[1])) return RC_MASK;
        if (!valid_quad(f[2])) return RC_GATEWAY;
        dhcp = ext & 1;
        strcpy(ip, f[0]); strcpy(mask, f[1]); strcpy(gateway, f[2]);
        event("Red %s %s %s", ip, mask, gateway);
        return 0;
    case 0x05C2: field(dhcp ? "S" : "N"); field("%s", ip); field("%s", mask); field("%s", gateway); return 0;
    case 0x0701: {
        int n = atoi(f[0]);
        if (n < 1 || n > 99) return RC_NUMERIC;
        char *feed = NULL;
        append(&feed, "[avance de papel: %d líneas]\n", n);
        for (int i = 0; i < n; i++) append_raw(&feed, "\n");
        paper(feed);
        free(feed);
        drawer_open = 0;
        return 0;
    }
    case 0x0702: paper("---------------- [corte] ----------------\n"); drawer_open = 0; return 0;
    case 0x0707: paper("[apertura de cajón]\n"); drawer_open = 1; return 0;
    case 0x0760: intel_cut = ext & 1; event("Corte inteligente %d", intel_cut); return 0;
    case 0x0761: field(intel_cut ? "S" : "N"); return 0;
    case 0x0770: font_b = ext & 1; event("Fuente %d", font_b); return 0;
    case 0x0771: field("%d", font_b); return 0;
    case 0x0777: {
        int d = atoi(f[0]);
        if (d < 1 || d > 11) return RC_NUMERIC;
        density = d;
        event("Densidad %d", d);
        return 0;
    }
    case 0x0778: field("%d", density); return 0;
    case 0x0801: return z_close();
    case 0x0802:
        if (doc_kind) return RC_STATE;
        snprintf(buf, sizeof buf, "Documentos: %d\nTotal: %ld.%02ld\n", x_docs, x_total / 100, x_total % 100);
        report("INFORME DE CIERRE X (CAJERO)", buf);
        event("Cierre X");
        x_docs = 0;
        x_total = 0;
        return 0;
    case 0x0803:
        snprintf(buf, sizeof buf, "Jornada fiscal: %s\nÚltimo Cierre Z: %04d\nDocumentos en la jornada: %d\n",
                 day_open ? "abierta" : "cerrada", z_count, day_docs);
        report("ESTADO DE LA JORNADA FISCAL", buf);
        field(day_open ? "S" : "N"); field("%d", z_count); field("%d", day_docs); field("%d", z_capacity - z_count);
        return 0;
    case 0x080A:
        if (strcmp(f[0], "83")) return RC_NUMERIC;
        field("%s", f[0]); field("%d", next_number[83]); field("%d", z_count);
        return 0;
    case 0x08F0: {
        int code = atoi(f[0]), number = atoi(f[1]);
        for (int i = doc_count - 1; i >= 0; i--)
            if (docs[i].code == code && docs[i].number == number) {
                if (ext & 1) {
                    char *copy = NULL;
                    append(&copy, "*** REIMPRESION ***\n");
                    append_raw(&copy, docs[i].text);
                    paper(copy);
                    free(copy);
                }
                block_start(0x8F4, docs[i].text);
                return 0;
            }
        return RC_DOC_MISSING;
    }
    case 0x08F4: return block_next(0x8F4);
    case 0x08F5: return block_end(0x8F4);
    case 0x0915: {
        int first = z_count > 10 ? z_count - 10 : 0;
        for (int i = 0; i < 10; i++) field("%d", first + i < z_count ? zs[first + i].number : 0);
        for (int i = 0; i < 10; i++) field("%s", first + i < z_count ? zs[first + i].date : "");
        return 0;
    }
    case 0x0923:
        if (strcmp(f[0], "0") && strcmp(f[0], "1")) return RC_NUMERIC;
        pendrive_auto = atoi(f[0]);
        event("Descarga automática a pendrive %d", pendrive_auto);
        return 0;
    case 0x0925: field("%d", pendrive_auto); return 0;
    case 0x0930: free(pendrive_new); pendrive_new = malloc(1); pendrive_new_len = 0; return 0;
    case 0x0931: {
        if (!pendrive_new) return RC_STATE;
        const char *p = f[0];
        while (*p) {
            unsigned v;
            if (strncmp(p, "x'", 2) || !isxdigit((unsigned char)p[2]) || !isxdigit((unsigned char)p[3]) || p[4] != '\'' ||
                sscanf(p + 2, "%2x", &v) != 1)
                return 0x20B;
            pendrive_new = realloc(pendrive_new, pendrive_new_len + 1);
            pendrive_new[pendrive_new_len++] = (char)v;
            p += 5;
        }
        return 0;
    }
    case 0x0932:
        if (!pendrive_new) return RC_STATE;
        free(pendrive_file);
        pendrive_file = pendrive_new;
        pendrive_new = NULL;
        pendrive_len = pendrive_new_len;
        event("Períodos de pendrive (%zu bytes)", pendrive_len);
        return 0;
    case 0x0941: case 0x0942: {
        int from = atoi(f[0]), to = atoi(f[1]), found = 0;
        for (int i = 0; i < z_count; i++)
            if (z_in_range(&zs[i], cmd == 0x0942, from, to)) found++;
        if (!found) return RC_EMPTY_PERIOD;
        event("Descarga a pendrive %s-%s", f[0], f[1]);
        return 0;
    }
    case 0x0A01: return open_doc(1, 83);
    case 0x0A02: return item(1, f);
    case 0x0A06: return close_doc(1);
    case 0x0B01:
        return open_doc(ext == 0x2000 ? 4 : 2, ext == 0x2000 ? 116 : (vat_letter[0] == 'I' ? 82 : 82));
    case 0x0B02: return item(doc_kind == 4 ? 4 : 2, f);
    case 0x0B06: return close_doc(doc_kind == 4 ? 4 : 2);
    case 0x0D01: return open_doc(3, 113);
    case 0x0D02: return item(3, f);
    case 0x0D05:
        if (doc_kind != 3) return RC_STATE;
        append(&doc_text, "Pago (forma %s) %ld.%02ld\n", f[5], doc_total / 100, doc_total % 100);
        return 0;
    case 0x0D06: return close_doc(3);
    case 0x0E30: {
        if (open_doc(9, 910)) return RC_STATE;
        for (int i = 0; i < nf; i++)
            if (f[i][0]) append(&doc_text, "%s\n", f[i]);
        doc_total = 0;
        return close_doc(9);
    }
    case 0x0A07: return cancel_doc(1);
    case 0x0B07: return cancel_doc(doc_kind == 4 ? 4 : 2);
    case 0x0D07: return cancel_doc(3);
    case 0x0E06: return cancel_doc(9);
    case 0x0A08: case 0x0B08: case 0x0D08: case 0x0E08: case 0x1008: {
        int s = pref_slot(cmd);
        prefs[s][0] = ext;
        prefs[s][1] = 1;
        snprintf(pref_text[s], sizeof pref_text[s], "%s", nf > 0 ? f[0] : "");
        snprintf(pref_code[s], sizeof pref_code[s], "%s", nf > 1 ? f[1] : "");
        event("Preferencias %04X", cmd);
        return 0;
    }
    case 0x0A09: case 0x0B09: case 0x0D09: case 0x0E09: case 0x1009: {
        int s = pref_slot(cmd);
        /* fields 1 to 14 are bits 0 to 13; the QR code, bit 14, is field 17 */
        for (int bit = 0; bit < 14; bit++) field(prefs[s][0] >> bit & 1 ? "S" : "N");
        field("N"); field("N"); field(prefs[s][0] >> 14 & 1 ? "S" : "N");
        field("%s", pref_text[s]);
        field("%s", pref_code[s]);
        return 0;
    }
    /* cancels with nothing of theirs to cancel */
    case 0x0253: case 0x0413: case 0x0433: case 0x0443: case 0x043D: case 0x0533:
    case 0x0816: case 0x0972: case 0x1007:
        block_cmd = 0;
        return 0;
    case 0x0439: cert_loading = -1; return 0;
    case 0x0453: caf_loading = 0; return 0;
    case 0x08F6: block_cmd = 0; return 0;
    case 0x0933: free(pendrive_new); pendrive_new = NULL; return 0;
    }
    return RC_UNKNOWN;
}

static void log_line(const char *dir, const char *text) {
    if (!log_file) return;
    char when[32];
    fmt_time("%d/%m/%Y %H:%M:%S", when, sizeof when);
    fprintf(log_file, "%s %s %s\n", when, dir, text);
    fflush(log_file);
}

/* ---- exported functions ---- */
int ConfigurarPuerto(const char *p) { load(); snprintf(port, sizeof port, "%s", p ? p : ""); return 0; }
int ConfigurarVelocidad(int v) { load(); port_speed = v; return 0; }

static int link_error(void) {
    if (!connected) return DLL_NOT_CONNECTED;
    return strcmp(port, "0") && port_speed != printer_speed ? DLL_TIMEOUT : 0;
}

/* A COM port opens at any speed; the printer only answers at its own (EnviarComando). */
int Conectar(void) {
    load();
    if (connected) return DLL_ALREADY_CONNECTED;
    if (next_speed) { printer_speed = next_speed; next_speed = 0; }
    if (strcmp(port, printer_port)) return strcmp(port, "0") ? DLL_PORT_NOT_AVAILABLE : DLL_DEVICE_NOT_FOUND;
    connected = 1;
    return 0;
}

int Desconectar(void) { connected = 0; return 0; }
int Cancelar(void) { block_cmd = 0; cert_loading = -1; caf_loading = 0; return 0; }

int ConsultarEstado(int id, int *estado) {
    load();
    if (estado) *estado = id == 9003 && connected ? 1 : 0;
    return 0;
}

int EnviarComando(const char *text) {
    load();
    log_line("->", text ? text : "");
    int link = link_error();
    if (link) { answer(0); log_line("<-", "sin respuesta"); return link; }
    char *copy = dup(text ? text : ""), *f[MAX_FIELDS], *p = copy;
    int n = 0;
    f[n++] = p;
    while ((p = strchr(p, '|')) && n < MAX_FIELDS) { *p++ = 0; f[n++] = p; }
    int cmd = (int)strtol(f[0], NULL, 16), ext = n > 1 ? (int)strtol(f[1], NULL, 16) : 0, rc = RC_UNKNOWN;
    clear_fields();
    for (size_t i = 0; i < sizeof arity / sizeof *arity; i++)
        if (arity[i].cmd == cmd) {
            int given = n - 2 < 0 ? 0 : n - 2;
            rc = given > arity[i].fields ? RC_EXCESS : given < arity[i].fields ? RC_DEFECT : run(cmd, ext, f + 2, given);
            break;
        }
    answer(rc);
    free(copy);
    char *reply = NULL;
    append(&reply, "%04X|%04X|%04X", rc, last_fiscal, last_printer);
    for (int i = 0; i < field_count; i++) { append_raw(&reply, "|"); append_raw(&reply, fields[i]); }
    log_line("<-", reply);
    free(reply);
    return 0;
}

int getReturnCode(void) { return last_rc; }
int getFiscalStatus(void) { return last_fiscal; }
int getPrinterStatus(void) { return last_printer; }
int ObtenerCodigoRetorno(void) { return last_rc; }
int ObtenerEstadoFiscal(void) { return last_fiscal; }
int ObtenerEstadoImpresora(void) { return last_printer; }

int ObtenerRespuestaExtendida(int n, char *buf, int len, int *final_len) {
    *final_len = 0;
    if (n < 1 || n > field_count) return 0;
    int l = (int)strlen(fields[n - 1]);
    if (l > len) l = len;
    memcpy(buf, fields[n - 1], l);
    *final_len = l;
    return 0;
}

static const struct { int code; const char *text; } descriptions[] = {
    {0, "Sin error"},
    {DLL_DEVICE_NOT_FOUND, "Impresora no encontrada en el puerto USB"},
    {DLL_PORT_NOT_AVAILABLE, "Puerto de comunicaciones no disponible"},
    {DLL_ALREADY_CONNECTED, "Ya conectado"},
    {DLL_TIMEOUT, "Tiempo de espera agotado: la impresora no responde a esa velocidad"},
    {DLL_NOT_CONNECTED, "Impresora no conectada"},
    {RC_STATE, "Comando inválido para el estado actual"},
    {RC_AUDIT_EMPTY, "Rango de auditoría solicitado sin datos"},
    {RC_NO_MORE_DATA, "No hay más datos a descargar"},
    {RC_DOWNLOAD_PENDING, "Falta descargar jornadas previas"},
    {RC_LOGO, "Logo de usuario inválido"},
    {RC_NOT_DOWNLOADED, "Aun no se realizaron todas las descargas requeridas"},
    {RC_EMPTY_PERIOD, "Período sin datos"},
    {DLL_NO_FOLDER, "Directorio de descarga inexistente"},
};

int ConsultarDescripcionDeError(int code, char *out, int max) {
    const char *text = "Error desconocido";
    for (size_t i = 0; i < sizeof descriptions / sizeof *descriptions; i++)
        if (descriptions[i].code == code) text = descriptions[i].text;
    snprintf(out, max, "%s", text);
    return 0;
}

int ConsultarVersionDll(char *out, int max, int *mayor, int *menor) {
    snprintf(out, max, "EpsonFiscalInterface (stand-in) 1.0");
    *mayor = 1;
    *menor = 0;
    return 0;
}

int ComenzarLog(int low_level) {
    (void)low_level;
    if (log_file) fclose(log_file);
    log_file = fopen("EpsonFiscalInterface.log", "w");
    return log_file ? 0 : 1;
}

int DetenerLog(void) {
    if (log_file) fclose(log_file);
    log_file = NULL;
    return 0;
}

/* A library function's result is the printer's answer too: the status words are read after it. */
static int dll_result(int rc) { clear_fields(); answer(rc); return rc; }

int ImprimirAuditoria(int mod, const char *desde, const char *hasta) {
    if (link_error()) return link_error();
    return dll_result(audit(mod, atoi(desde), atoi(hasta)));
}

static int is_image(const char *path) {
    unsigned char h[8] = {0};
    FILE *f = fopen(path, "rb");
    if (!f) return 0;
    size_t n = fread(h, 1, sizeof h, f);
    fclose(f);
    return (n >= 2 && h[0] == 'B' && h[1] == 'M') || (n >= 8 && !memcmp(h, "\x89PNG\r\n\x1a\n", 8)) ||
           (n >= 3 && h[0] == 0xFF && h[1] == 0xD8 && h[2] == 0xFF);
}

int CargarLogo(const char *path) {
    if (link_error()) return link_error();
    if (!path || !is_image(path)) return dll_result(RC_LOGO);
    logo_loaded = 1;
    event("Carga de logo");
    return dll_result(0);
}

int EliminarLogo(void) {
    if (link_error()) return link_error();
    logo_loaded = 0;
    event("Eliminación de logo");
    return dll_result(0);
}

/* desde and hasta up to 4 digits are Z numbers; longer, ddMMyy dates */
int Descargar(const char *desde, const char *hasta, const char *path) {
    if (link_error()) return link_error();
    int by_z = strlen(desde) <= 4 && strlen(hasta) <= 4, n = 0, *chosen = malloc(sizeof(int) * (z_count + 1));
    long from = atol(desde), to = atol(hasta);
    char a[8], b[8];
    for (int i = 0; i < z_count; i++)
        if (z_in_range(&zs[i], by_z, from, to)) chosen[n++] = i;
    snprintf(a, sizeof a, by_z ? "%04ld" : "%06ld", from);
    snprintf(b, sizeof b, by_z ? "%04ld" : "%06ld", to);
    int rc = write_reports(path, a, b, chosen, n);
    free(chosen);
    return dll_result(rc);
}

static int first_pending(void) {
    for (int i = 0; i < z_count; i++)
        if (!zs[i].downloaded) return i;
    return -1;
}

int DescargarPeriodoPendiente(const char *path) {
    if (link_error()) return link_error();
    int i = first_pending();
    if (i < 0) return dll_result(RC_NO_MORE_DATA);
    char z[8];
    snprintf(z, sizeof z, "%04d", zs[i].number);
    return dll_result(write_reports(path, z, z, &i, 1));
}

int ConsultarFechaPrimerJornadaPendiente(char *out, int max) {
    if (link_error()) return link_error();
    int i = first_pending();
    if (i < 0) return dll_result(RC_NO_MORE_DATA);
    snprintf(out, max, "%s", zs[i].date);
    return dll_result(0);
}

/* hasta up to 4 digits is a Z number; longer, a ddMMyy date */
int ConfimarDescarga(const char *hasta) {
    if (link_error()) return link_error();
    int by_z = strlen(hasta) <= 4, n = 0;
    long to = atol(hasta);
    for (int i = 0; i < z_count; i++)
        if (z_in_range(&zs[i], by_z, 0, to)) {
            if (!zs[i].downloaded) return dll_result(RC_NOT_DOWNLOADED);
            n++;
        }
    if (!n) return dll_result(RC_EMPTY_PERIOD);
    for (int i = 0; i < z_count; i++)
        if (z_in_range(&zs[i], by_z, 0, to)) zs[i].confirmed = 1;
    event("Confirmación de descarga hasta %s", hasta);
    return dll_result(0);
}

/* the date of the first downloaded Z not confirmed yet, and the last Z of that downloaded run */
int ConsultarDescargasSinConfirmar(char *date, int date_max, char *z, int z_max) {
    if (link_error()) return link_error();
    int first = -1, last = -1;
    for (int i = 0; i < z_count; i++) {
        if (zs[i].downloaded && !zs[i].confirmed) {
            if (first < 0) first = i;
            last = i;
        } else if (first >= 0) break;
    }
    if (first < 0) return RC_NO_MORE_DATA;
    snprintf(date, date_max, "%s", zs[first].date);
    snprintf(z, z_max, "%04d", zs[last].number);
    return 0;
}
