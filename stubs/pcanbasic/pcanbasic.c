/*
 * Stand-in for the PEAK PCAN-Basic driver (PCANBasic.dll) and the TORRIREL 3 apparatus on its bus.
 * Not the vendor's library: the PEAK adapter and the apparatus are hardware that can't be had here.
 * Built with gcc into libPCANBasic.so beside TELBENO.exe; Mono binds the program's
 * Lib "PCANBasic.dll" Declares (I_Peak.vb) to it. Only the functions the program calls exist.
 *
 * Adapter: one USB channel (PCAN_USBBUS1). Its device number lives in PCANBasic.devno beside this
 * library, as it would in the adapter's memory (1 when the file is missing).
 * Apparatus: the module at index 16 (cs 2, ch 0), with the frames of I_CAN.vb:
 *   PC_TX+&H02 requests -> PC_RX+&H02 replies (code Or &H80, PC id, parameter, value high first);
 *   writes (FUN codes 0/4/8/C, variable codes &H10..&H2C) store the value, reads (+&H40) return it;
 *   CAN_CMD+&H07 commands (600 setup, 616 restart, 815/816/817 outputs) then &H300F reads 0;
 *   SYNC (&H202) and STAT (&H402) frames broadcast its values, as CAN_Read_Processing counts them;
 *   the flash loader on FOCAN_Ctrl/FOCAN_Data (&H782/&H702) as S8_FLASH drives it, checking each
 *   line's checksum against its head.
 * All values are held in memory, starting at 0; preset are only the module's type and revision and
 * the raw input readings (thermocouples shorted, 20 mA loops) that calibration samples.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdint.h>
#include <stdio.h>
#include <string.h>
#include <time.h>

typedef struct { uint32_t ID; uint8_t MSGTYPE; uint8_t LEN; uint8_t DATA[8]; } TPCANMsg;
typedef struct { uint32_t millis; uint16_t millis_overflow; uint16_t micros; } TPCANTimestamp;

#define OK 0x0u
#define QRCVEMPTY 0x20u
#define ILLHW 0x1400u
#define ILLHANDLE 0x1C00u
#define ILLPARAMTYPE 0x4000u
#define ILLPARAMVAL 0x8000u
#define INITIALIZE 0x40000u

#define USB1 0x51
#define MI 16
#define CH (MI % 8)
#define CS (MI / 8)

static int opened;
static TPCANMsg queue[512];
static int qhead, qcount;
static uint8_t fun[0x8000][4];      /* FUN values, high byte first as on the bus */
static uint8_t fan[8][0x10000][4];  /* variables Vc..Pf by type, same layout */
static uint8_t outputs[1024];
static int loader, line_left, line_sum;
static uint8_t line_ck;
static double next_bcast;
static int bcast_pos;

/* STAT broadcast: the parameter ranges CAN_Read_Processing decodes for cs 2 */
static const uint16_t stat_ranges[][2] = {
    {0x1023, 0x1023}, {0x101A, 0x101A}, {0x202A, 0x202B}, {0x3258, 0x325D}, {0x1273, 0x1299},
    {0x4366, 0x439E}, {0x239F, 0x23A6}, {0x4410, 0x4411}, {0x43A8, 0x43B4}, {0x425F, 0x4271},
    {0x429B, 0x429C}, {0x4417, 0x4418}, {0x2392, 0x2399}};

static double now_s(void) {
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC, &t);
    return t.tv_sec + t.tv_nsec / 1e9;
}

static void devno_path(char *buf, size_t n) {
    Dl_info info;
    buf[0] = 0;
    if (dladdr((void *)devno_path, &info) && info.dli_fname) {
        snprintf(buf, n, "%s", info.dli_fname);
        char *slash = strrchr(buf, '/');
        if (slash) slash[1] = 0; else buf[0] = 0;
    }
    strncat(buf, "PCANBasic.devno", n - strlen(buf) - 1);
}

static uint32_t devno_get(void) {
    char p[4096];
    unsigned v = 1;
    devno_path(p, sizeof p);
    FILE *f = fopen(p, "r");
    if (f) { if (fscanf(f, "%u", &v) != 1) v = 1; fclose(f); }
    return v;
}

static int devno_set(uint32_t v) {
    char p[4096];
    devno_path(p, sizeof p);
    FILE *f = fopen(p, "w");
    if (!f) return 0;
    fprintf(f, "%u\n", v);
    fclose(f);
    return 1;
}

static void push(uint32_t id, int len, const uint8_t *d) {
    if (qcount == 512) return;
    TPCANMsg *m = &queue[(qhead + qcount++) % 512];
    memset(m, 0, sizeof *m);
    m->ID = id;
    m->LEN = len;
    memcpy(m->DATA, d, len);
}

static int width(int f) {  /* value bytes of a FUN by its type bits */
    switch (f & 0x7000) { case 0x1000: return 1; case 0x2000: return 2; default: return 4; }
}

static void put_fun(int f, int32_t v) {  /* stores v in the FUN's width, high byte first */
    int n = width(f);
    for (int i = 0; i < n; i++) fun[f][i] = (uint8_t)(v >> (8 * (n - 1 - i)));
}

static void preset(void) {
    static int done;
    if (done) return;
    done = 1;
    put_fun(0x202A, 0x0300);  /* module type: SIP (GetModuleName) */
    put_fun(0x202B, 0x0100);  /* firmware revision */
    /* raw inputs as wired for calibration (S8_ADJ): shorted thermocouples, 20 mA on the loops */
    for (int ch = 0; ch < 16; ch++) put_fun(13139 + ch, 1000);
    put_fun(9059, 3600);
    put_fun(9060, 3600);
}

static void stat_frame(uint32_t id, int f) {
    uint8_t d[8] = {(uint8_t)((f & 0x7000) >> 11), 0, (uint8_t)(f >> 8), (uint8_t)f};
    int n = width(f);
    if (f >= 0x43B1 && f <= 0x43B4) d[1] = fun[0x138E + f - 0x43B1][0];  /* controller setpoints carry its state (FUN_C1_stat + n) */
    memcpy(d + 4, fun[f], n);
    push(id, 4 + n, d);
}

/* every 0.1 s: one SYNC frame and ten STAT frames, cycling through stat_ranges */
static void broadcast(void) {
    double t = now_s();
    if (loader || t < next_bcast) return;
    next_bcast = t + 0.1;
    stat_frame(0x200 + CH * 16 + CS, 0x101E);
    for (int k = 0; k < 10; k++) {
        int pos = bcast_pos++, f = -1;
        for (unsigned r = 0; r < sizeof stat_ranges / sizeof stat_ranges[0]; r++) {
            int n = stat_ranges[r][1] - stat_ranges[r][0] + 1;
            if (pos < n) { f = stat_ranges[r][0] + pos; break; }
            pos -= n;
        }
        if (f < 0) { bcast_pos = 0; break; }
        stat_frame(0x400 + CH * 16 + CS, f);
    }
}

static void request(const TPCANMsg *m) {
    uint8_t code = m->DATA[0], d[8];
    int p = m->DATA[2] << 8 | m->DATA[3];
    uint8_t *v;
    if (m->LEN < 4) return;
    if (code < 0x10) v = fun[p & 0x7FFF];                       /* FUN write */
    else if (code >= 0x40 && code < 0x50) v = fun[p & 0x7FFF];  /* FUN read */
    else if (code >= 0x10 && code < 0x30) v = fan[(code - 0x10) / 4][p];
    else if (code >= 0x50 && code < 0x70) v = fan[(code - 0x50) / 4][p];
    else return;
    if (code < 0x40) memcpy(v, m->DATA + 4, m->LEN - 4);
    memcpy(d, m->DATA, 4);
    d[0] = code | 0x80;
    memcpy(d + 4, v, 4);
    push(0x500 + CH * 16 + CS, 8, d);
}

static void command(const TPCANMsg *m) {
    int cmd = m->DATA[4] << 8 | m->DATA[5], val = m->DATA[6] << 8 | m->DATA[7];
    if (m->LEN < 8 || m->DATA[1] != MI) return;
    switch (cmd) {
    case 600: fun[0x101E][0] |= 0x10; break;               /* setup mode on (SipExtSt bit 16) */
    case 616: fun[0x101E][0] &= (uint8_t)~0x10; break;     /* restart: setup mode off */
    case 815: outputs[val & 1023] = 1; break;
    case 816: outputs[val & 1023] = 0; break;
    case 817: put_fun(0x2010, outputs[val & 1023]); break; /* output state to znAlarm1 */
    }
    put_fun(0x300F, 0);  /* command done */
}

/* A line's checksum: the record's bytes (count, address, data) and its checksum add up to FF. */
static uint8_t line_ok(void) { return line_left || ((line_sum + line_ck) & 0xFF) == 0xFF; }

static void flash(const TPCANMsg *m, int ctrl) {
    uint8_t r;
    int i;
    if (ctrl && m->LEN == 8 && m->DATA[0] == 0x11 && m->DATA[7] == 0x19) {
        loader = 1; line_left = 0; r = 0x55;               /* unlocked, erased */
    } else if (!loader) {
        return;
    } else if (ctrl && m->LEN == 1 && m->DATA[0] == 0x5C) {
        loader = 0;                                         /* reset: leave the loader */
        return;
    } else if (ctrl && m->LEN >= 4 && m->LEN <= 6) {
        /* line head: data count, address (2-4 bytes), checksum; the record's count byte is the
           data count plus the address and checksum bytes */
        line_left = m->DATA[0]; line_ck = m->DATA[m->LEN - 1]; line_sum = m->DATA[0] + m->LEN - 1;
        for (i = 1; i < m->LEN - 1; i++) line_sum += m->DATA[i];
        r = line_ok() ? 0xAA : 0x0F;
    } else if (!ctrl && m->LEN <= line_left) {
        line_left -= m->LEN;
        for (i = 0; i < m->LEN; i++) line_sum += m->DATA[i];
        r = line_ok() ? 0x22 : 0x0F;     /* data taken, more please; a line that doesn't add up: flash error */
    } else {
        r = 0x0F;                                           /* flash error */
    }
    push(0x780 + CH * 16 + CS, 1, &r);
}

uint32_t CAN_Initialize(uint8_t ch, uint16_t btr, uint8_t hw, uint32_t port, uint16_t irq) {
    (void)btr; (void)hw; (void)port; (void)irq;
    if (ch != USB1) return ILLHW;
    preset();
    opened = 1;
    qhead = qcount = 0;
    return OK;
}

uint32_t CAN_Uninitialize(uint8_t ch) {
    if (ch != USB1 || !opened) return INITIALIZE;
    opened = 0;
    qhead = qcount = 0;
    return OK;
}

uint32_t CAN_GetStatus(uint8_t ch) {
    return ch == USB1 && opened ? OK : INITIALIZE;
}

uint32_t CAN_Read(uint8_t ch, TPCANMsg *m, TPCANTimestamp *ts) {
    if (ch != USB1 || !opened) return INITIALIZE;
    if (qcount == 0) broadcast();
    if (qcount == 0) return QRCVEMPTY;
    *m = queue[qhead];
    qhead = (qhead + 1) % 512;
    qcount--;
    if (ts) {
        uint64_t ms = (uint64_t)(now_s() * 1000);
        ts->millis = (uint32_t)ms; ts->millis_overflow = (uint16_t)(ms >> 32); ts->micros = 0;
    }
    return OK;
}

uint32_t CAN_Write(uint8_t ch, TPCANMsg *m) {
    if (ch != USB1 || !opened) return INITIALIZE;
    if (m->LEN > 8) return ILLPARAMVAL;
    uint32_t id = m->ID;
    if (id == 0x480u + CH * 16 + CS) request(m);
    else if (id == 0x287) command(m);  /* CAN_CMD + ch*16 + 7 for cs < 8 */
    else if (id == 0x780u + CH * 16 + CS) flash(m, 1);
    else if (id == 0x700u + CH * 16 + CS) flash(m, 0);
    return OK;
}

uint32_t CAN_GetValue(uint8_t ch, uint8_t param, void *buf, uint32_t len) {
    switch (param) {
    case 0x05:  /* PCAN_API_VERSION */
        snprintf(buf, len, "1, 0, 0, 0");
        return OK;
    case 0x06:  /* PCAN_CHANNEL_VERSION */
        if (ch != USB1) return ILLHANDLE;
        snprintf(buf, len, "PCAN-USB stand-in 1.0\nchannel USB1");
        return OK;
    case 0x0D:  /* PCAN_CHANNEL_CONDITION */
        *(uint32_t *)buf = ch == USB1 ? 1 : 0;
        return OK;
    case 0x01:  /* PCAN_DEVICE_NUMBER */
        if (ch != USB1) return ILLHANDLE;
        *(uint32_t *)buf = devno_get();
        return OK;
    }
    return ILLPARAMTYPE;
}

uint32_t CAN_SetValue(uint8_t ch, uint8_t param, void *buf, uint32_t len) {
    (void)len;
    if (ch != USB1) return ILLHANDLE;
    switch (param) {
    case 0x07:  /* PCAN_BUSOFF_AUTORESET */
        return OK;
    case 0x01:  /* PCAN_DEVICE_NUMBER */
        if (!opened) return INITIALIZE;
        if (*(uint32_t *)buf > 255) return ILLPARAMVAL;
        return devno_set(*(uint32_t *)buf) ? OK : ILLPARAMVAL;
    }
    return ILLPARAMTYPE;
}
