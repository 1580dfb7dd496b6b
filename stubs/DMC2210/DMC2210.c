/* 代替运动控制卡 DMC2210 的函数库 DMC2210.dll（Mono 下找成 libDMC2210.so）：模拟一张 4 轴卡。
 * 运动按墙钟时间以设定的最大速度匀速进行（不模拟加减速）；设置的值被保存并读回；
 * 原点在位置 0：轴停在 0 时 ORG 位为 1，轴经过 0 时锁存与计数器清除动作。返回 0 表示成功。 */
#include <math.h>
#include <time.h>

#define NAXES 4

enum { IDLE, LINE, VEL, ARC };

typedef struct {
    int kind, grp, home, role;      /* role：圆弧中 0 为 X（cos），1 为 Y（sin） */
    double t0, dur, p0, p1, v, cx, cy, r, a0, sweep;
    double pos, enc_off;            /* 编码器 = 指令位置 + enc_off */
    double min_vel, max_vel, tacc, tdec, tsacc, tsdec;
    short outmode, org_logic, home_mode, ez_logic, ez_mode, ltc_logic, ltc_mode, ltc_on, cnt_mode;
    short sd[3], inp[2], alm[2], pcs[2], erc[4], el_mode, sevon, erc_pin, cmp_pin;
    int latch;
} axis_t;

static axis_t ax[NAXES] = { { .max_vel = 1000 }, { .max_vel = 1000 }, { .max_vel = 1000 }, { .max_vel = 1000 } };
static double vec_min, vec_max = 1000, vec_tacc, vec_tdec;
static int grp_next = 1, latch_flag, outport, latch_all, emg[2], speaker, chunnel;
static int pcl[NAXES][256], pld[256], otpw[256];

static double now(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return ts.tv_sec + ts.tv_nsec / 1e9;
}

static int ok(int a) { return a >= 0 && a < NAXES; }

/* 把轴 a 推进到当前时刻；经过原点（位置 0）时锁存，ez_mode 非 0 时计数器在原点清零 */
static void update(int a)
{
    axis_t *x = &ax[a];
    double last = x->pos, f;
    if (x->kind == IDLE) return;
    f = x->dur > 0 ? (now() - x->t0) / x->dur : 1;
    if (x->kind == VEL) {
        x->pos = x->p0 + x->v * (now() - x->t0);
    } else if (f >= 1) {
        x->pos = x->p1;
        x->kind = IDLE;
        if (x->home) { x->pos = 0; x->enc_off = 0; x->home = 0; }
    } else if (x->kind == LINE) {
        x->pos = x->p0 + (x->p1 - x->p0) * f;
    } else {
        double ang = x->a0 + x->sweep * f;
        x->pos = x->role ? x->cy + x->r * sin(ang) : x->cx + x->r * cos(ang);
    }
    if ((last < 0 && x->pos >= 0) || (last > 0 && x->pos <= 0)) {
        if (x->ltc_on) { x->latch = (int)lround(x->enc_off); latch_flag |= (1 << a) | (1 << (a + 8)); }
        if (x->ez_mode) { x->enc_off = 0; latch_flag |= (1 << (a + 4)) | (1 << (a + 12)); }
    }
}

static void stop(int a)
{
    int g, i;
    if (!ok(a)) return;
    update(a);
    g = ax[a].grp;
    for (i = 0; i < NAXES; i++)
        if (i == a || (g && ax[i].grp == g)) { update(i); ax[i].kind = IDLE; ax[i].home = 0; }
}

static void line(int a, double target, double dur, int grp)
{
    update(a);
    ax[a].kind = LINE; ax[a].t0 = now(); ax[a].dur = dur;
    ax[a].p0 = ax[a].pos; ax[a].p1 = target; ax[a].grp = grp;
}

static int pmove(short a, int dist, short mode)
{
    double target;
    if (!ok(a)) return 1;
    update(a);
    target = mode ? dist : ax[a].pos + dist;
    line(a, target, ax[a].max_vel > 0 ? fabs(target - ax[a].pos) / ax[a].max_vel : 0, 0);
    return 0;
}

static int vmove(short a, short dir)
{
    if (!ok(a)) return 1;
    update(a);
    ax[a].kind = VEL; ax[a].t0 = now(); ax[a].p0 = ax[a].pos; ax[a].grp = 0;
    ax[a].v = dir ? ax[a].max_vel : -ax[a].max_vel;
    return 0;
}

/* 多轴直线插补：n 个轴同时起停，以矢量最大速度走完矢量长度 */
static int line_n(int n, const short *axes, const int *dist, short mode)
{
    double target[NAXES], len = 0;
    int i, g = grp_next++;
    for (i = 0; i < n; i++) {
        if (!ok(axes[i])) return 1;
        update(axes[i]);
        target[i] = mode ? dist[i] : ax[axes[i]].pos + dist[i];
        len += (target[i] - ax[axes[i]].pos) * (target[i] - ax[axes[i]].pos);
    }
    for (i = 0; i < n; i++) line(axes[i], target[i], vec_max > 0 ? sqrt(len) / vec_max : 0, g);
    return 0;
}

/* ---- 板卡 ---- */
short d2210_board_init(void) { return 1; }
int d2210_board_close(void) { return 0; }

/* ---- 硬件配置 ---- */
int d2210_set_pulse_outmode(short a, short m) { if (!ok(a)) return 1; ax[a].outmode = m; return 0; }
int d2210_set_HOME_pin_logic(short a, short logic, short filter) { if (!ok(a)) return 1; ax[a].org_logic = logic; (void)filter; return 0; }
int d2210_config_home_mode(short a, short mode, short ez) { if (!ok(a)) return 1; ax[a].home_mode = mode; (void)ez; return 0; }
int d2210_config_EZ_PIN(short a, short logic, short mode) { if (!ok(a)) return 1; ax[a].ez_logic = logic; ax[a].ez_mode = mode; return 0; }
int d2210_config_LTC_PIN(short a, short logic, short mode) { if (!ok(a)) return 1; ax[a].ltc_logic = logic; ax[a].ltc_mode = mode; ax[a].ltc_on = 1; return 0; }
int d2210_counter_config(short a, short mode) { if (!ok(a)) return 1; ax[a].cnt_mode = mode; return 0; }
int d2210_config_SD_PIN(short a, short en, short logic, short mode) { if (!ok(a)) return 1; ax[a].sd[0] = en; ax[a].sd[1] = logic; ax[a].sd[2] = mode; return 0; }
int d2210_config_INP_PIN(short a, short en, short logic) { if (!ok(a)) return 1; ax[a].inp[0] = en; ax[a].inp[1] = logic; return 0; }
int d2210_config_ALM_PIN(short a, short logic, short action) { if (!ok(a)) return 1; ax[a].alm[0] = logic; ax[a].alm[1] = action; return 0; }
int d2210_config_PCS_PIN(short a, short en, short logic) { if (!ok(a)) return 1; ax[a].pcs[0] = en; ax[a].pcs[1] = logic; return 0; }
int d2210_config_ERC_PIN(short a, short en, short logic, short width, short off)
{ if (!ok(a)) return 1; ax[a].erc[0] = en; ax[a].erc[1] = logic; ax[a].erc[2] = width; ax[a].erc[3] = off; return 0; }
int d2210_config_EL_MODE(short a, short mode) { if (!ok(a)) return 1; ax[a].el_mode = mode; return 0; }
int d2210_config_EMG_PIN(short card, short en, short logic) { (void)card; emg[0] = en; emg[1] = logic; return 0; }
int d2210_config_latch_mode(short card, short all) { (void)card; latch_all = all; return 0; }

/* ---- 通用 I/O 与专用信号（输入均为 0） ---- */
int d2210_read_inbit(short card, short bit) { (void)card; (void)bit; return 0; }
int d2210_read_inport(short card) { (void)card; return 0; }
int d2210_read_outbit(short card, short bit) { (void)card; return bit >= 1 && bit <= 32 ? (outport >> (bit - 1)) & 1 : 0; }
int d2210_write_outbit(short card, short bit, short on)
{
    (void)card;
    if (bit < 1 || bit > 32) return 1;
    outport = on ? outport | (1 << (bit - 1)) : outport & ~(1 << (bit - 1));
    return 0;
}
int d2210_read_outport(short card) { (void)card; return outport; }
int d2210_write_outport(short card, int v) { (void)card; outport = v; return 0; }
int d2210_write_SEVON_PIN(short a, short on) { if (!ok(a)) return 1; ax[a].sevon = on; return 0; }
int d2210_read_SEVON_PIN(short a) { return ok(a) ? ax[a].sevon : 0; }
int d2210_write_ERC_PIN(short a, short sel) { if (!ok(a)) return 1; ax[a].erc_pin = sel; return 0; }
int d2210_read_RDY_PIN(short a) { (void)a; return 0; }
void d2210_write_CMP_PIN(short a, short on) { if (ok(a)) ax[a].cmp_pin = on; }
int d2210_read_CMP_PIN(short a) { return ok(a) ? ax[a].cmp_pin : 0; }
/* 位 14（&H4000）：ORG，轴停在位置 0 */
short d2210_axis_io_status(short a)
{
    if (!ok(a)) return 0;
    update(a);
    return ax[a].kind == IDLE && lround(ax[a].pos) == 0 ? 0x4000 : 0;
}
/* 位 0：运动中 */
int d2210_axis_status(short a) { if (!ok(a)) return 0; update(a); return ax[a].kind != IDLE; }
/* 位 9（&H200）：ERC 输出 */
int d2210_get_rsts(short a) { return ok(a) && ax[a].erc_pin ? 0x200 : 0; }

/* ---- 计数与锁存 ---- */
int d2210_get_encoder(short a) { if (!ok(a)) return 0; update(a); return (int)lround(ax[a].pos + ax[a].enc_off); }
int d2210_set_encoder(short a, int v) { if (!ok(a)) return 1; update(a); ax[a].enc_off = v - ax[a].pos; return 0; }
int d2210_get_latch_value(short a) { return ok(a) ? ax[a].latch : 0; }
/* 位 i 触发，i+4 清零，i+8 触发状态，i+12 清零状态 */
int d2210_get_latch_flag(short card)
{
    int i;
    (void)card;
    for (i = 0; i < NAXES; i++) update(i);
    return latch_flag;
}
int d2210_reset_latch_flag(short card) { (void)card; latch_flag &= ~0x0F0F; return 0; }
int d2210_reset_clear_flag(short card) { (void)card; latch_flag &= ~0xF0F0; return 0; }
int d2210_set_speaker_logic(short card, short logic) { (void)card; speaker = logic; return 0; }
int d2210_triger_chunnel(short card, short num) { (void)card; chunnel = num; return 0; }

/* ---- 寄存器 ---- */
int d2210_read_pcl_register(short card, short a, short reg) { (void)card; return ok(a) ? pcl[a][reg & 0xFF] : 0; }
int write_word_pcl_otpw(short card, short off, short v) { (void)card; otpw[off & 0xFF] = v; return 0; }
void write_dword_pld_register(short card, short reg, int v) { (void)card; pld[reg & 0xFF] = v; }
int read_dword_pld_register(short card, short reg) { (void)card; return pld[reg & 0xFF]; }

/* ---- 位置与速度 ---- */
int d2210_get_position(short a) { if (!ok(a)) return 0; update(a); return (int)lround(ax[a].pos); }
int d2210_set_position(short a, int p)
{
    double d;
    if (!ok(a)) return 1;
    update(a);
    d = p - ax[a].pos;
    ax[a].pos += d; ax[a].p0 += d; ax[a].p1 += d; ax[a].enc_off -= d;
    if (ax[a].role) ax[a].cy += d; else ax[a].cx += d;
    return 0;
}
double d2210_read_current_speed(short a)
{
    axis_t *x;
    if (!ok(a)) return 0;
    update(a);
    x = &ax[a];
    if (x->kind == VEL) return fabs(x->v);
    if (x->kind == LINE) return x->dur > 0 ? fabs(x->p1 - x->p0) / x->dur : 0;
    if (x->kind == ARC) {
        double ang = x->a0 + x->sweep * (now() - x->t0) / x->dur;
        return x->r * fabs(x->sweep) / x->dur * fabs(x->role ? cos(ang) : sin(ang));
    }
    return 0;
}

/* ---- 单轴运动 ---- */
int d2210_set_profile(short a, double min, double max, double tacc, double tdec)
{ if (!ok(a)) return 1; ax[a].min_vel = min; ax[a].max_vel = max; ax[a].tacc = tacc; ax[a].tdec = tdec; return 0; }
int d2210_set_s_profile(short a, double min, double max, double tacc, double tdec, double tsacc, double tsdec)
{ if (d2210_set_profile(a, min, max, tacc, tdec)) return 1; ax[a].tsacc = tsacc; ax[a].tsdec = tsdec; return 0; }
int d2210_t_pmove(short a, int dist, short mode) { return pmove(a, dist, mode); }
int d2210_s_pmove(short a, int dist, short mode) { return pmove(a, dist, mode); }
int d2210_t_vmove(short a, short dir) { return vmove(a, dir); }
int d2210_s_vmove(short a, short dir) { return vmove(a, dir); }
int d2210_home_move(short a)
{
    if (pmove(a, 0, 1)) return 1;
    ax[a].home = 1;
    return 0;
}
int d2210_change_speed(short a, double v)
{
    axis_t *x;
    if (!ok(a)) return 1;
    update(a);
    x = &ax[a];
    if (x->kind == VEL) { x->p0 = x->pos; x->t0 = now(); x->v = x->v < 0 ? -fabs(v) : fabs(v); }
    else if (x->kind == LINE && x->grp == 0 && v != 0) { x->p0 = x->pos; x->t0 = now(); x->dur = fabs(x->p1 - x->pos) / fabs(v); }
    return 0;
}

/* ---- 插补运动 ---- */
int d2210_set_vector_profile(double min, double max, double tacc, double tdec)
{ vec_min = min; vec_max = max; vec_tacc = tacc; vec_tdec = tdec; return 0; }
int d2210_t_line2(short a1, int d1, short a2, int d2, short mode)
{
    short axes[2] = { a1, a2 };
    int dist[2] = { d1, d2 };
    return line_n(2, axes, dist, mode);
}
int d2210_t_line3(const short *axes, int d1, int d2, int d3, short mode)
{
    int dist[3] = { d1, d2, d3 };
    return line_n(3, axes, dist, mode);
}
int d2210_t_line4(short card, int d1, int d2, int d3, int d4, short mode)
{
    short axes[4] = { 0, 1, 2, 3 };
    int dist[4] = { d1, d2, d3, d4 };
    (void)card;
    return line_n(4, axes, dist, mode);
}
/* 两轴圆弧：终点、圆心为绝对位置；dir 0 顺时针、1 逆时针；终点与起点重合时走整圆 */
int d2210_arc_move(const short *axes, const int *target, const int *cen, short dir)
{
    double x0, y0, r, a0, a1, sweep, t;
    int i, g = grp_next++;
    if (!ok(axes[0]) || !ok(axes[1])) return 1;
    update(axes[0]); update(axes[1]);
    x0 = ax[axes[0]].pos; y0 = ax[axes[1]].pos;
    r = hypot(x0 - cen[0], y0 - cen[1]);
    a0 = atan2(y0 - cen[1], x0 - cen[0]);
    a1 = atan2(target[1] - cen[1], target[0] - cen[0]);
    sweep = dir ? a1 - a0 : a0 - a1;
    while (sweep <= 1e-9) sweep += 2 * M_PI;
    if (!dir) sweep = -sweep;
    t = now();
    for (i = 0; i < 2; i++) {
        axis_t *x = &ax[axes[i]];
        x->kind = ARC; x->grp = g; x->role = i; x->t0 = t; x->p0 = x->pos; x->p1 = target[i];
        x->cx = cen[0]; x->cy = cen[1]; x->r = r; x->a0 = a0; x->sweep = sweep;
        x->dur = vec_max > 0 ? r * fabs(sweep) / vec_max : 0;
    }
    return 0;
}

/* ---- 停止 ---- */
int d2210_decel_stop(short a) { if (!ok(a)) return 1; stop(a); return 0; }
int d2210_imd_stop(short a) { if (!ok(a)) return 1; stop(a); return 0; }
int d2210_simultaneous_stop(short a) { if (!ok(a)) return 1; stop(a); return 0; }
