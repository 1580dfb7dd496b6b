// 代替运动控制卡的厂商函数库中的 LTDMC 类（dmc_* 函数）：建立在仿真卡核心 SimCard 上，
// 卡 0 为一张 8 轴卡（型号 0x5800，连接窗体中显示为 DMC5800-0）。轴号按 (卡号, 轴) 分开给出。返回 0 表示成功。
using System;

namespace FenroFen
{
    public class LTDMC
    {
        static SimCard S(ushort c) { return SimCard.Of("LTDMC" + c); }
        static double[] G(ushort c, string k, params double[] d) { return S(c).Get(k, d); }
        static ushort U(double v) { return SimCard.U(v); }
        static int I(double v) { return SimCard.I(v); }
        static uint W(double v) { return SimCard.W(v); }
        static int[] Ax(ushort[] a, int n) { return SimCard.Ints(a, n, 0); }
        static double[] D(int[] v, int n) { return SimCard.D(SimCard.Take(v, n)); }
        static double Eq(ushort c, int a) { double e = G(c, "eq" + a, 1)[0]; return e == 0 ? 1 : e; }
        static double[] Pulse(ushort c, ushort[] a, double[] v, int n) { double[] r = SimCard.Take(v, n); for (int i = 0; i < n; i++) r[i] *= Eq(c, a[i]); return r; }
        static double AxMax(ushort c, int a) { return G(c, "prof" + a, 0, 10000, 0.1, 0.1, 0)[1]; }
        static double VMax(ushort c, int crd) { return G(c, "vp" + crd, 0, 10000, 0.1, 0.1, 0)[1]; }
        static double VMaxU(ushort c, int crd, ushort[] a) { return S(c).Has("vpu" + crd) ? G(c, "vpu" + crd)[1] * Eq(c, a[0]) : VMax(c, crd); }
        static double CMax(ushort c, int crd) { return G(c, "cp" + crd, 0, 10000, 0.1, 0.1, 0)[1] * G(c, "cratio" + crd, 100)[0] / 100; }
        static double CMaxU(ushort c, int crd, ushort[] a) { return S(c).Has("cpu" + crd) ? G(c, "cpu" + crd)[1] * Eq(c, a[0]) * G(c, "cratio" + crd, 100)[0] / 100 : CMax(c, crd); }

        // 板卡
        public static short dmc_board_init() { return 1; }
        public static short dmc_board_close() { return 0; }
        public static short dmc_board_reset() { return S(0).StopAll(); }
        public static short dmc_get_CardInfList(ref ushort CardNum, uint[] CardTypeList, ushort[] CardIdList) { CardNum = 1; CardTypeList[0] = 0x5800; CardIdList[0] = 0; return 0; }
        public static short dmc_get_card_version(ushort c, ref uint v) { v = 1; return 0; }
        public static short dmc_get_card_soft_version(ushort c, ref uint firm, ref uint sub) { firm = 1; sub = 0; return 0; }
        public static short dmc_get_card_lib_version(ref uint v) { v = 1; return 0; }
        public static short dmc_get_total_axes(ushort c, ref uint n) { n = 8; return 0; }
        public static short dmc_LinkState(ushort c, ref ushort state) { state = 1; return 0; }
        public static short dmc_download_configfile(ushort c, string file) { return (short)(System.IO.File.Exists(file) ? 0 : 1); }
        public static short dmc_download_firmware(ushort c, string file) { return (short)(System.IO.File.Exists(file) ? 0 : 1); }
        public static short dmc_set_axis_io_map(ushort c, ushort a, ushort type, ushort mapType, ushort mapIndex, double filter) { return S(c).Set("iomap" + a + "_" + type, mapType, mapIndex, filter); }
        // 新卡上每个信号映射到本轴上以它命名的类型：信号 0 PEL→0 正限位，1 NEL→1 负限位，2 ORG→2 原点，
        // 5 ALM→3 伺服报警，7 INP→5 伺服到位；没有同名类型的（3 EMG、4 DSTP、6）为 6 通用输入
        static readonly double[] OwnMap = { 0, 1, 2, 6, 6, 3, 6, 5 };
        public static short dmc_get_axis_io_map(ushort c, ushort a, ushort type, ref ushort mapType, ref ushort mapIndex, ref double filter) { double[] v = G(c, "iomap" + a + "_" + type, OwnMap[type], a, 0); mapType = U(v[0]); mapIndex = U(v[1]); filter = v[2]; return 0; }

        // 轴参数
        public static short dmc_set_softlimit(ushort c, ushort a, ushort en, ushort src, ushort act, int n, int p) { return S(c).Set("sl" + a, en, src, act, n, p); }
        public static short dmc_get_softlimit(ushort c, ushort a, ref ushort en, ref ushort src, ref ushort act, ref int n, ref int p) { double[] v = G(c, "sl" + a, 0, 0, 0, 0, 0); en = U(v[0]); src = U(v[1]); act = U(v[2]); n = I(v[3]); p = I(v[4]); return 0; }
        public static short dmc_set_el_mode(ushort c, ushort a, ushort en, ushort logic, ushort mode) { return S(c).Set("el" + a, en, logic, mode); }
        public static short dmc_get_el_mode(ushort c, ushort a, ref ushort en, ref ushort logic, ref ushort mode) { double[] v = G(c, "el" + a, 0, 0, 0); en = U(v[0]); logic = U(v[1]); mode = U(v[2]); return 0; }
        public static short dmc_set_emg_mode(ushort c, ushort a, ushort en, ushort logic) { return S(c).Set("emg" + a, en, logic); }
        public static short dmc_get_emg_mode(ushort c, ushort a, ref ushort en, ref ushort logic) { double[] v = G(c, "emg" + a, 0, 0); en = U(v[0]); logic = U(v[1]); return 0; }
        public static short dmc_set_dstp_mode(ushort c, ushort a, ushort en, ushort logic, uint time) { return S(c).Set("dstp" + a, en, logic, time); }
        public static short dmc_get_dstp_mode(ushort c, ushort a, ref ushort en, ref ushort logic, ref uint time) { double[] v = G(c, "dstp" + a, 0, 0, 0); en = U(v[0]); logic = U(v[1]); time = W(v[2]); return 0; }
        public static short dmc_set_profile(ushort c, ushort a, double min, double max, double tacc, double tdec, double stop) { return S(c).Set("prof" + a, min, max, tacc, tdec, stop); }
        public static short dmc_get_profile(ushort c, ushort a, ref double min, ref double max, ref double tacc, ref double tdec, ref double stop) { double[] v = G(c, "prof" + a, 0, 10000, 0.1, 0.1, 0); min = v[0]; max = v[1]; tacc = v[2]; tdec = v[3]; stop = v[4]; return 0; }
        public static short dmc_set_s_profile(ushort c, ushort a, ushort mode, double para) { return S(c).Set("sp" + a + "_" + mode, para); }
        public static short dmc_get_s_profile(ushort c, ushort a, ushort mode, ref double para) { para = G(c, "sp" + a + "_" + mode, 0)[0]; return 0; }
        public static short dmc_set_pulse_outmode(ushort c, ushort a, ushort mode) { return S(c).Set("pulse" + a, mode); }
        public static short dmc_get_pulse_outmode(ushort c, ushort a, ref ushort mode) { mode = U(G(c, "pulse" + a, 0)[0]); return 0; }
        public static short dmc_set_counter_inmode(ushort c, ushort a, ushort mode) { return S(c).Set("cnt" + a, mode); }
        public static short dmc_get_counter_inmode(ushort c, ushort a, ref ushort mode) { mode = U(G(c, "cnt" + a, 0)[0]); return 0; }
        public static short dmc_set_ez_mode(ushort c, ushort a, ushort logic, ushort mode, double filter) { return S(c).Set("ez" + a, logic, mode, filter); }
        public static short dmc_get_ez_mode(ushort c, ushort a, ref ushort logic, ref ushort mode, ref double filter) { double[] v = G(c, "ez" + a, 0, 0, 0); logic = U(v[0]); mode = U(v[1]); filter = v[2]; return 0; }
        public static short dmc_set_inp_mode(ushort c, ushort a, ushort en, ushort logic) { return S(c).Set("inp" + a, en, logic); }
        public static short dmc_get_inp_mode(ushort c, ushort a, ref ushort en, ref ushort logic) { double[] v = G(c, "inp" + a, 0, 0); en = U(v[0]); logic = U(v[1]); return 0; }
        public static short dmc_set_erc_mode(ushort c, ushort a, ushort en, ushort logic, ushort width, ushort off) { return S(c).Set("erc" + a, en, logic, width, off); }
        public static short dmc_get_erc_mode(ushort c, ushort a, ref ushort en, ref ushort logic, ref ushort width, ref ushort off) { double[] v = G(c, "erc" + a, 0, 0, 0, 0); en = U(v[0]); logic = U(v[1]); width = U(v[2]); off = U(v[3]); return 0; }
        public static short dmc_set_alm_mode(ushort c, ushort a, ushort en, ushort logic, ushort act) { return S(c).Set("alm" + a, en, logic, act); }
        public static short dmc_get_alm_mode(ushort c, ushort a, ref ushort en, ref ushort logic, ref ushort act) { double[] v = G(c, "alm" + a, 0, 0, 0); en = U(v[0]); logic = U(v[1]); act = U(v[2]); return 0; }
        public static short dmc_set_home_pin_logic(ushort c, ushort a, ushort logic, double filter) { return S(c).Set("org" + a, logic, filter); }
        public static short dmc_get_home_pin_logic(ushort c, ushort a, ref ushort logic, ref double filter) { double[] v = G(c, "org" + a, 0, 0); logic = U(v[0]); filter = v[1]; return 0; }
        public static short dmc_set_homemode(ushort c, ushort a, ushort dir, double vel, ushort mode, ushort ez) { return S(c).Set("home" + a, dir, vel, mode, ez); }
        public static short dmc_get_homemode(ushort c, ushort a, ref ushort dir, ref double vel, ref ushort mode, ref ushort ez) { double[] v = G(c, "home" + a, 0, 0, 0, 0); dir = U(v[0]); vel = v[1]; mode = U(v[2]); ez = U(v[3]); return 0; }
        public static short dmc_set_pid(ushort c, ushort a, double kp, double ki, double kd, double kvff, double isat, double cosat, double cut) { return S(c).Set("pid" + a, kp, ki, kd, kvff, isat, cosat, cut); }
        public static short dmc_get_pid(ushort c, ushort a, ref double kp, ref double ki, ref double kd, ref double kvff, ref double isat, ref double cosat, ref double cut) { double[] v = G(c, "pid" + a, 0, 0, 0, 0, 0, 0, 0); kp = v[0]; ki = v[1]; kd = v[2]; kvff = v[3]; isat = v[4]; cosat = v[5]; cut = v[6]; return 0; }
        public static short dmc_set_pos_error(ushort c, ushort a, int e) { return S(c).Set("perr" + a, e); }
        public static short dmc_get_pos_error(ushort c, ushort a, ref int e) { e = I(G(c, "perr" + a, 0)[0]); return 0; }
        public static short dmc_set_count_source(ushort c, ushort a, ushort src) { return S(c).Set("csrc" + a, src); }
        public static short dmc_get_count_source(ushort c, ushort a, ref ushort src) { src = U(G(c, "csrc" + a, 0)[0]); return 0; }
        public static short dmc_set_move_curve(ushort c, ushort a, ushort type, double t) { return S(c).Set("mc" + a, type, t); }
        public static short dmc_get_move_curve(ushort c, ushort a, ref ushort type, ref double t) { double[] v = G(c, "mc" + a, 0, 0); type = U(v[0]); t = v[1]; return 0; }
        public static short dmc_set_backlash(ushort c, ushort a, int v) { return S(c).Set("bl" + a, v); }
        public static short dmc_get_backlash(ushort c, ushort a, ref int v) { v = I(G(c, "bl" + a, 0)[0]); return 0; }
        public static short dmc_set_backlashTime(ushort c, ushort a, double v) { return S(c).Set("blt" + a, v); }
        public static short dmc_get_backlashTime(ushort c, ushort a, ref double v) { v = G(c, "blt" + a, 0)[0]; return 0; }
        public static short dmc_set_backlash_unit(ushort c, ushort a, double v) { return S(c).Set("blu" + a, v); }
        public static short dmc_get_backlash_unit(ushort c, ushort a, ref double v) { v = G(c, "blu" + a, 0)[0]; return 0; }
        public static short dmc_set_equiv(ushort c, ushort a, double v) { return S(c).Set("eq" + a, v); }
        public static short dmc_get_equiv(ushort c, ushort a, ref double v) { v = G(c, "eq" + a, 1)[0]; return 0; }
        public static short dmc_set_gear_follow_profile(ushort c, ushort a, ushort en, ushort master, double ratio) { return S(c).Set("gear" + a, en, master, ratio); }
        public static short dmc_get_gear_follow_profile(ushort c, ushort a, ref ushort en, ref ushort master, ref double ratio) { double[] v = G(c, "gear" + a, 0, 0, 1); en = U(v[0]); master = U(v[1]); ratio = v[2]; return 0; }

        // 插补参数
        public static short dmc_set_vector_profile_multicoor(ushort c, ushort crd, double min, double max, double tacc, double tdec, double stop) { return S(c).Set("vp" + crd, min, max, tacc, tdec, stop); }
        public static short dmc_get_vector_profile_multicoor(ushort c, ushort crd, ref double min, ref double max, ref double tacc, ref double tdec, ref double stop) { double[] v = G(c, "vp" + crd, 0, 10000, 0.1, 0.1, 0); min = v[0]; max = v[1]; tacc = v[2]; tdec = v[3]; stop = v[4]; return 0; }
        public static short dmc_set_vector_profile_unit(ushort c, ushort crd, double min, double max, double tacc, double tdec, double stop) { return S(c).Set("vpu" + crd, min, max, tacc, tdec, stop); }
        public static short dmc_get_vector_profile_unit(ushort c, ushort crd, ref double min, ref double max, ref double tacc, ref double tdec, ref double stop) { double[] v = G(c, "vpu" + crd, 0, 10000, 0.1, 0.1, 0); min = v[0]; max = v[1]; tacc = v[2]; tdec = v[3]; stop = v[4]; return 0; }
        public static short dmc_set_vector_s_profile(ushort c, ushort crd, ushort mode, double para) { return S(c).Set("vsp" + crd + "_" + mode, para); }
        public static short dmc_get_vector_s_profile(ushort c, ushort crd, ushort mode, ref double para) { para = G(c, "vsp" + crd + "_" + mode, 0)[0]; return 0; }
        public static short dmc_set_move_vector_curve(ushort c, ushort crd, ushort type, double t) { return S(c).Set("mvc" + crd, type, t); }
        public static short dmc_get_move_vector_curve(ushort c, ushort crd, ref ushort type, ref double t) { double[] v = G(c, "mvc" + crd, 0, 0); type = U(v[0]); t = v[1]; return 0; }
        public static short dmc_set_arc_limit(ushort c, ushort crd, ushort en, double acc, double err) { return S(c).Set("al" + crd, en, acc, err); }
        public static short dmc_get_arc_limit(ushort c, ushort crd, ref ushort en, ref double acc, ref double err) { double[] v = G(c, "al" + crd, 0, 0, 0); en = U(v[0]); acc = v[1]; err = v[2]; return 0; }
        public static short dmc_set_crd(ushort c, ushort crd, ushort n, ushort[] axes) { S(c).SetCrd(crd, Ax(axes, n)); return 0; }
        public static short dmc_get_crd(ushort c, ushort crd, ushort n, ushort[] axes) { int[] a = S(c).GetCrd(crd); for (int i = 0; i < n && i < axes.Length; i++) axes[i] = (ushort)(i < a.Length ? a[i] : 0); return 0; }

        // 单轴运动（速度取 dmc_set_profile 的最大速度）
        public static short dmc_pmove(ushort c, ushort a, int dist, ushort mode) { return S(c).PMove(a, dist, mode, AxMax(c, a)); }
        public static short dmc_vmove(ushort c, ushort a, ushort dir) { return S(c).VMove(a, dir, AxMax(c, a)); }
        public static short dmc_change_speed(ushort c, ushort a, double vel, double t) { return S(c).ChangeSpeed(a, vel); }
        public static short dmc_reset_target_position(ushort c, ushort a, int dist, ushort mode) { return S(c).ResetTarget(a, dist, mode == 0 ? 0 : 1); }
        public static short dmc_home_move(ushort c, ushort a) { double v = G(c, "home" + a, 0, 0, 0, 0)[1]; return S(c).Home(a, v > 0 ? v : AxMax(c, a)); }
        // 手轮运动：最近一次设置的是多轴手轮（_extern）时，表中各轴一起进入手轮模式
        public static short dmc_handwheel_move(ushort c, ushort a) { double[] v = G(c, "hwx", 0, 0); if (G(c, "hwext", 0)[0] == 0) return S(c).HandMove(a); for (int i = 0; i < v[1]; i++) S(c).HandMove(I(v[2 + i])); return 0; }
        public static short dmc_stop(ushort c, ushort a, ushort mode) { return S(c).Stop(a); }
        public static short dmc_stop_multicoor(ushort c, ushort crd, ushort mode) { foreach (int a in S(c).GetCrd(crd)) S(c).Stop(a); return 0; }
        public static short dmc_emg_stop(ushort c) { return S(c).StopAll(); }
        public static short dmc_check_done(ushort c, ushort a) { return (short)S(c).Done(a); }
        public static short dmc_check_done_multicoor(ushort c, ushort crd) { return (short)S(c).DoneAll(S(c).GetCrd(crd)); }

        // 轴状态：bit0 ALM, bit1 EL+, bit2 EL-, bit3 EMG, bit4 ORG（只有原点：轴在位置 0）
        public static int dmc_get_position(ushort c, ushort a) { return S(c).Pos(a); }
        public static short dmc_set_position(ushort c, ushort a, int v) { return S(c).SetPos(a, v); }
        public static int dmc_get_encoder(ushort c, ushort a) { return S(c).Enc(a); }
        public static short dmc_set_encoder(ushort c, ushort a, int v) { return S(c).SetEnc(a, v); }
        public static double dmc_read_current_speed(ushort c, ushort a) { return S(c).Speed(a); }
        public static short dmc_read_current_speed_unit(ushort c, ushort a, ref double v) { v = S(c).Speed(a) / Eq(c, a); return 0; }
        public static short dmc_axis_io_status(ushort c, ushort a) { return (short)(S(c).AtOrg(a) ? 0x10 : 0); }
        public static int dmc_get_address_time(ushort c) { return (int)(SimCard.Now * 1000); }
        public static int dmc_get_address_position(ushort c, ushort a) { return S(c).Enc(a); }
        public static int dmc_get_address_speed(ushort c, ushort a) { return (int)S(c).Speed(a); }

        // 手轮
        public static short dmc_set_handwheel_channel(ushort c, ushort index) { return S(c).Set("hwch", index); }
        public static short dmc_get_handwheel_channel(ushort c, ref ushort index) { index = U(G(c, "hwch", 0)[0]); return 0; }
        public static short dmc_set_handwheel_inmode(ushort c, ushort a, ushort mode, int multi, double vh) { S(c).Set("hwext", 0); return S(c).Set("hw" + a, mode, multi, vh); }
        public static short dmc_get_handwheel_inmode(ushort c, ushort a, ref ushort mode, ref int multi, ref double vh) { double[] v = G(c, "hw" + a, 0, 1, 0); mode = U(v[0]); multi = I(v[1]); vh = v[2]; return 0; }
        public static short dmc_set_handwheel_inmode_extern(ushort c, ushort mode, ushort n, ushort[] axes, int[] multi)
        {
            double[] v = new double[2 + 2 * n];
            v[0] = mode; v[1] = n;
            for (int i = 0; i < n; i++) { v[2 + i] = axes[i]; v[2 + n + i] = multi[i]; }
            S(c).Set("hwext", 1);
            return S(c).Set("hwx", v);
        }
        public static short dmc_get_handwheel_inmode_extern(ushort c, ref ushort mode, ref ushort n, ushort[] axes, int[] multi)
        {
            double[] v = G(c, "hwx", 0, 0);
            mode = U(v[0]); n = U(v[1]);
            for (int i = 0; i < n && i < axes.Length && i < multi.Length; i++) { axes[i] = U(v[2 + i]); multi[i] = I(v[2 + n + i]); }
            return 0;
        }

        // 原点锁存
        public static short dmc_set_homelatch_mode(ushort c, ushort a, ushort en, ushort logic, ushort src) { S(c).HomeLatchOn(a, en != 0, src); return S(c).Set("hl" + a, en, logic, src); }
        public static short dmc_get_homelatch_mode(ushort c, ushort a, ref ushort en, ref ushort logic, ref ushort src) { double[] v = G(c, "hl" + a, 0, 0, 0); en = U(v[0]); logic = U(v[1]); src = U(v[2]); return 0; }
        public static short dmc_get_homelatch_flag(ushort c, ushort a) { return (short)S(c).HomeFlag(a); }
        public static short dmc_reset_homelatch_flag(ushort c, ushort a) { return S(c).HomeReset(a); }
        public static int dmc_get_homelatch_value(ushort c, ushort a) { return S(c).HomeValue(a); }

        // 高速锁存（设置锁存方式即使能；latch_source 0 锁指令位置，其余锁编码器）
        public static short dmc_set_ltc_mode(ushort c, ushort a, ushort logic, ushort mode, double filter) { return S(c).Set("ltc" + a, logic, mode, filter); }
        public static short dmc_get_ltc_mode(ushort c, ushort a, ref ushort logic, ref ushort mode, ref double filter) { double[] v = G(c, "ltc" + a, 0, 0, 0); logic = U(v[0]); mode = U(v[1]); filter = v[2]; return 0; }
        public static short dmc_set_latch_mode(ushort c, ushort a, ushort mode, ushort src, ushort ch) { S(c).LatchOn(a, true, src, mode == 0); return S(c).Set("lm" + a, mode, src, ch); }
        public static short dmc_get_latch_mode(ushort c, ushort a, ref ushort mode, ref ushort src, ref ushort ch) { double[] v = G(c, "lm" + a, 0, 0, 0); mode = U(v[0]); src = U(v[1]); ch = U(v[2]); return 0; }
        public static int dmc_get_latch_value(ushort c, ushort a) { return S(c).LatchValue(a, int.MaxValue); }
        public static short dmc_get_latch_flag(ushort c, ushort a) { return (short)(S(c).LatchCount(a) > 0 ? 1 : 0); }
        public static short dmc_reset_latch_flag(ushort c, ushort a) { return S(c).LatchReset(a); }
        public static short dmc_get_latch_flag_extern(ushort c, ushort a) { return (short)S(c).LatchCount(a); }
        public static int dmc_get_latch_value_extern(ushort c, ushort a, ushort index) { return S(c).LatchValue(a, index); }
        public static short dmc_set_latch_stop_time(ushort c, ushort a, int t) { return S(c).Set("lst" + a, t); }
        public static short dmc_get_latch_stop_time(ushort c, ushort a, ref int t) { t = I(G(c, "lst" + a, 0)[0]); return 0; }
        public static short dmc_SetLtcOutMode(ushort c, ushort a, ushort en, ushort bit) { return S(c).Set("ltco" + a, en, bit); }
        public static short dmc_GetLtcOutMode(ushort c, ushort a, ref ushort en, ref ushort bit) { double[] v = G(c, "ltco" + a, 0, 0); en = U(v[0]); bit = U(v[1]); return 0; }

        // 位置比较：每轴一个队列；二维比较用队列 100
        public static short dmc_compare_set_config(ushort c, ushort a, ushort en, ushort src) { return S(c).CmpConfig(a, en, src); }
        public static short dmc_compare_get_config(ushort c, ushort a, ref ushort en, ref ushort src) { en = (ushort)(S(c).CmpEnabled(a) ? 1 : 0); src = (ushort)S(c).CmpSource(a); return 0; }
        public static short dmc_compare_clear_points(ushort c, ushort a) { return S(c).CmpClear(a); }
        public static short dmc_compare_add_point(ushort c, ushort a, int pos, ushort dir, ushort action, uint para) { return S(c).CmpAdd(a, 0, action, (int)para, new int[] { a }, new[] { pos }, new int[] { dir }); }
        public static short dmc_compare_get_current_point(ushort c, ushort a, ref int pos) { pos = S(c).CmpCurrent(a, 0); return 0; }
        public static short dmc_compare_get_points_runned(ushort c, ushort a, ref int n) { n = S(c).CmpRunned(a); return 0; }
        public static short dmc_compare_get_points_remained(ushort c, ushort a, ref int n) { n = S(c).CmpRemained(a); return 0; }
        public static short dmc_compare_set_config_extern(ushort c, ushort en, ushort src) { return S(c).CmpConfig(100, en, src); }
        public static short dmc_compare_get_config_extern(ushort c, ref ushort en, ref ushort src) { en = (ushort)(S(c).CmpEnabled(100) ? 1 : 0); src = (ushort)S(c).CmpSource(100); return 0; }
        public static short dmc_compare_clear_points_extern(ushort c) { return S(c).CmpClear(100); }
        public static short dmc_compare_add_point_extern(ushort c, ushort[] axes, int[] pos, ushort[] dir, ushort action, uint para) { return S(c).CmpAdd(100, 0, action, (int)para, Ax(axes, 2), SimCard.Take(pos, 2), Ax(dir, 2)); }
        public static short dmc_compare_get_current_point_extern(ushort c, int[] pos) { for (int i = 0; i < 2 && i < pos.Length; i++) pos[i] = S(c).CmpCurrent(100, i); return 0; }
        public static short dmc_compare_get_points_runned_extern(ushort c, ref int n) { n = S(c).CmpRunned(100); return 0; }
        public static short dmc_compare_get_points_remained_extern(ushort c, ref int n) { n = S(c).CmpRemained(100); return 0; }

        // IO（输入全部无效；输出写入后读回）
        public static short dmc_read_inbit(ushort c, ushort bit) { return (short)S(c).RIn(0, bit); }
        public static uint dmc_read_inport(ushort c, ushort port) { return 0; }
        public static short dmc_write_outbit(ushort c, ushort bit, ushort on) { return S(c).WBit(0, bit, on); }
        public static short dmc_read_outbit(ushort c, ushort bit) { return (short)S(c).RBit(0, bit); }
        public static uint dmc_read_outport(ushort c, ushort port) { return S(c).RPort(0, port); }
        public static short dmc_write_outport(ushort c, uint port, uint val) { return S(c).WPort(0, (int)port, val); }
        public static short dmc_IO_TurnOutDelay(ushort c, ushort bit, uint ms) { SimCard s = S(c); SimCard.Later(ms, () => s.Flip(0, bit)); return 0; }
        public static short dmc_SetIoCountMode(ushort c, ushort bit, ushort mode, uint filter) { return S(c).Set("ioc" + bit, mode, filter); }
        public static short dmc_GetIoCountMode(ushort c, ushort bit, ref ushort mode, ref uint filter) { double[] v = G(c, "ioc" + bit, 0, 0); mode = U(v[0]); filter = W(v[1]); return 0; }
        public static short dmc_SetIoCountValue(ushort c, ushort bit, uint v) { return S(c).Set("iocv" + bit, v); }
        public static short dmc_GetIoCountValue(ushort c, ushort bit, ref uint v) { v = W(G(c, "iocv" + bit, 0)[0]); return 0; }
        public static short dmc_write_sevon_pin(ushort c, ushort a, ushort on) { return S(c).Set("sevon" + a, on); }
        public static int dmc_read_sevon_pin(ushort c, ushort a) { return I(G(c, "sevon" + a, 0)[0]); }
        public static short dmc_read_rdy_pin(ushort c, ushort a) { return 0; }
        public static short dmc_write_erc_pin(ushort c, ushort a, ushort on) { return S(c).Set("ercpin" + a, on); }
        public static short dmc_write_cmp_pin(ushort c, ushort a, ushort on) { return S(c).Set("cmppin" + a, on); }
        public static int dmc_read_cmp_pin(ushort c, ushort a) { return I(G(c, "cmppin" + a, 0)[0]); }
        public static short dmc_set_pwm_enable(ushort c, ushort en) { return S(c).Set("pwmen", en); }
        public static short dmc_get_pwm_enable(ushort c, ref ushort en) { en = U(G(c, "pwmen", 0)[0]); return 0; }
        public static short dmc_set_pwm_output(ushort c, ushort no, double duty, double fre) { return S(c).Set("pwm" + no, duty, fre); }
        public static short dmc_get_pwm_output(ushort c, ushort no, ref double duty, ref double fre) { double[] v = G(c, "pwm" + no, 0, 0); duty = v[0]; fre = v[1]; return 0; }
        public static short dmc_set_da_enable(ushort c, ushort en) { return S(c).Set("daen", en); }
        public static short dmc_get_da_enable(ushort c, ref ushort en) { en = U(G(c, "daen", 0)[0]); return 0; }
        public static short dmc_set_da_output(ushort c, ushort ch, double v) { return S(c).Set("da" + ch, v); }
        public static short dmc_get_da_output(ushort c, ushort ch, ref double v) { v = G(c, "da" + ch, 0)[0]; return 0; }

        // CAN 扩展 IO（节点 n 的输出作为第 n+1 组输出保存）
        public static short dmc_set_can_state(ushort c, ushort node, ushort state, ushort baud) { return S(c).Set("can", node, state, baud); }
        public static short dmc_get_can_state(ushort c, ref ushort node, ref ushort state) { double[] v = G(c, "can", 0, 0, 0); node = U(v[0]); state = U(v[1]); return 0; }
        public static short dmc_get_can_errcode(ushort c, ref ushort err) { err = 0; return 0; }
        public static short dmc_write_can_outbit(ushort c, ushort node, ushort bit, ushort on) { return S(c).WBit(1 + node, bit, on); }
        public static short dmc_read_can_outbit(ushort c, ushort node, ushort bit) { return (short)S(c).RBit(1 + node, bit); }
        public static short dmc_read_can_inbit(ushort c, ushort node, ushort bit) { return (short)S(c).RIn(1 + node, bit); }
        public static short dmc_write_can_outport(ushort c, ushort node, uint val) { return S(c).WPort(1 + node, 0, val); }
        public static uint dmc_read_can_outport(ushort c, ushort node) { return S(c).RPort(1 + node, 0); }
        public static uint dmc_read_can_inport(ushort c, ushort node) { return 0; }

        // PVT：时间为秒，位置相对于开始运动时的位置
        public static short dmc_PvtTable(ushort c, ushort a, uint n, double[] t, int[] p, double[] v) { return S(c).PvtSet(a, new[] { SimCard.Take(t, (int)n), D(p, (int)n), SimCard.Take(v, (int)n) }); }
        public static short dmc_PttTable(ushort c, ushort a, uint n, double[] t, int[] p) { return S(c).PvtSet(a, new[] { SimCard.Take(t, (int)n), D(p, (int)n), null }); }
        public static short dmc_PtsTable(ushort c, ushort a, uint n, double[] t, int[] p, double[] pct) { double[] T = SimCard.Take(t, (int)n), P = D(p, (int)n); return S(c).PvtSet(a, new[] { T, P, PvtMath.Speeds(T, P, 0, 0, pct) }); }
        public static short dmc_PvtsTable(ushort c, ushort a, uint n, double[] t, int[] p, double vb, double ve) { double[] T = SimCard.Take(t, (int)n), P = D(p, (int)n); return S(c).PvtSet(a, new[] { T, P, PvtMath.Speeds(T, P, vb, ve, null) }); }
        public static short dmc_PvtMove(ushort c, ushort n, ushort[] axes) { return S(c).PvtMove(Ax(axes, n)); }

        // 插补（合成速度取 dmc_set_vector_profile_multicoor / _unit 的最大速度；圆弧方向 0 顺时针，1 逆时针；
        // 螺旋线的 lead（螺距）是轴向行程，由第三轴终点给出，不是多转的圈数）
        public static short dmc_line_multicoor(ushort c, ushort crd, ushort n, ushort[] axes, int[] dist, ushort mode) { return S(c).LineTo(crd, Ax(axes, n), D(dist, n), mode, VMax(c, crd)); }
        public static short dmc_arc_move_multicoor(ushort c, ushort crd, ushort[] axes, int[] tgt, int[] cen, ushort dir, ushort mode) { return S(c).ArcTo(crd, Ax(axes, 2), D(tgt, 2), D(cen, 2), dir, 0, mode, VMax(c, crd)); }
        public static short dmc_arc_move_center(ushort c, ushort crd, ushort n, ushort[] axes, int[] tgt, int[] cen, ushort dir, ushort mode) { return S(c).ArcTo(crd, Ax(axes, n), D(tgt, n), D(cen, 2), dir, 0, mode, VMax(c, crd)); }
        public static short dmc_arc_move_radius(ushort c, ushort crd, ushort n, ushort[] axes, int[] tgt, int r, ushort dir, ushort mode) { return S(c).ArcRTo(crd, Ax(axes, n), D(tgt, n), r, dir, 0, mode, VMax(c, crd)); }
        public static short dmc_arc_move_3points(ushort c, ushort crd, ushort n, ushort[] axes, int[] tgt, int[] mid, ushort mode) { return S(c).Arc3To(crd, Ax(axes, n), D(tgt, n), D(mid, 2), 0, mode, VMax(c, crd)); }
        public static short dmc_helix_move_center(ushort c, ushort crd, ushort n, ushort[] axes, int[] tgt, int[] cen, ushort dir, int lead, ushort mode) { return S(c).ArcTo(crd, Ax(axes, n), D(tgt, n), D(cen, 2), dir, 0, mode, VMax(c, crd)); }
        public static short dmc_helix_move_radius(ushort c, ushort crd, ushort n, ushort[] axes, int[] tgt, int r, ushort dir, int lead, ushort mode) { return S(c).ArcRTo(crd, Ax(axes, n), D(tgt, n), r, dir, 0, mode, VMax(c, crd)); }
        public static short dmc_helix_move_3points(ushort c, ushort crd, ushort n, ushort[] axes, int[] tgt, int[] mid, int lead, ushort mode) { return S(c).Arc3To(crd, Ax(axes, n), D(tgt, n), D(mid, 2), 0, mode, VMax(c, crd)); }
        public static short dmc_line_unit(ushort c, ushort crd, ushort n, ushort[] axes, double[] tgt, ushort mode) { return S(c).LineTo(crd, Ax(axes, n), Pulse(c, axes, tgt, n), mode, VMaxU(c, crd, axes)); }
        public static short dmc_arc_move_center_unit(ushort c, ushort crd, ushort n, ushort[] axes, double[] tgt, double[] cen, ushort dir, int circle, ushort mode) { return S(c).ArcTo(crd, Ax(axes, n), Pulse(c, axes, tgt, n), Pulse(c, axes, cen, 2), dir, circle, mode, VMaxU(c, crd, axes)); }
        public static short dmc_arc_move_radius_unit(ushort c, ushort crd, ushort n, ushort[] axes, double[] tgt, double r, ushort dir, int circle, ushort mode) { return S(c).ArcRTo(crd, Ax(axes, n), Pulse(c, axes, tgt, n), r * Eq(c, axes[0]), dir, circle, mode, VMaxU(c, crd, axes)); }
        public static short dmc_arc_move_3points_unit(ushort c, ushort crd, ushort n, ushort[] axes, double[] tgt, double[] mid, int circle, ushort mode) { return S(c).Arc3To(crd, Ax(axes, n), Pulse(c, axes, tgt, n), Pulse(c, axes, mid, 2), circle, mode, VMaxU(c, crd, axes)); }

        // 连续插补列表（延时、输出类指令作为列表中的段依次执行；ms_time、TimeOut 为毫秒，delay_time 为秒）
        public static short dmc_conti_open_list(ushort c, ushort crd, ushort n, ushort[] axes) { return S(c).ListOpen(crd, Ax(axes, n)); }
        public static short dmc_conti_close_list(ushort c, ushort crd) { return 0; }
        public static short dmc_conti_reset_list(ushort c, ushort crd) { return S(c).ListStop(crd, true); }
        public static short dmc_conti_stop_list(ushort c, ushort crd, ushort mode) { return S(c).ListStop(crd, false); }
        public static short dmc_conti_pause_list(ushort c, ushort crd) { return S(c).ListStop(crd, false); }
        public static short dmc_conti_start_list(ushort c, ushort crd) { return S(c).ListStart(crd); }
        public static int dmc_conti_remain_space(ushort c, ushort crd) { return 5000 - S(c).ListPending(crd); }
        public static int dmc_conti_read_current_mark(ushort c, ushort crd) { return S(c).ListMark(crd); }
        public static short dmc_conti_get_run_state(ushort c, ushort crd) { return (short)(S(c).ListBusy(crd) ? -1 : 0); }
        public static short dmc_conti_set_profile(ushort c, ushort crd, double min, double max, double tacc, double tdec, double stop) { return S(c).Set("cp" + crd, min, max, tacc, tdec, stop); }
        public static short dmc_conti_set_profile_unit(ushort c, ushort crd, double min, double max, double tacc, double tdec, double stop) { return S(c).Set("cpu" + crd, min, max, tacc, tdec, stop); }
        public static short dmc_conti_set_s_profile(ushort c, ushort crd, ushort mode, double para) { return S(c).Set("csp" + crd + "_" + mode, para); }
        public static short dmc_conti_set_blend(ushort c, ushort crd, ushort en) { return S(c).Set("blend" + crd, en); }
        public static short dmc_conti_change_speed_ratio(ushort c, ushort crd, double percent) { return S(c).Set("cratio" + crd, percent); }
        public static short dmc_conti_set_lookahead_mode(ushort c, ushort crd, ushort en, int segs, double err, double acc) { return S(c).Set("la" + crd, en, segs, err, acc); }
        public static short dmc_conti_get_lookahead_mode(ushort c, ushort crd, ref ushort en, ref int segs, ref double err, ref double acc) { double[] v = G(c, "la" + crd, 0, 0, 0, 0); en = U(v[0]); segs = I(v[1]); err = v[2]; acc = v[3]; return 0; }
        public static short dmc_conti_set_lookahead_Acc(ushort c, ushort crd, uint acc) { return S(c).Set("laacc" + crd, acc); }
        public static short dmc_conti_get_lookahead_Acc(ushort c, ushort crd, ref uint acc) { acc = W(G(c, "laacc" + crd, 0)[0]); return 0; }
        public static short dmc_conti_line(ushort c, ushort crd, ushort n, ushort[] axes, int[] pos, ushort mode) { return S(c).CLine(crd, Ax(axes, n), D(pos, n), mode, CMax(c, crd), 0); }
        public static short dmc_conti_arc_move_center(ushort c, ushort crd, ushort n, ushort[] axes, int[] tgt, int[] cen, ushort dir, ushort mode) { return S(c).CArc(crd, Ax(axes, n), D(tgt, n), D(cen, 2), dir, 0, mode, CMax(c, crd), 0); }
        public static short dmc_conti_arc_move_radius(ushort c, ushort crd, ushort n, ushort[] axes, int[] tgt, int r, ushort dir, ushort mode) { return S(c).CArcR(crd, Ax(axes, n), D(tgt, n), r, dir, 0, mode, CMax(c, crd), 0); }
        public static short dmc_conti_arc_move_3points(ushort c, ushort crd, ushort n, ushort[] axes, int[] tgt, int[] mid, ushort mode) { return S(c).CArc3(crd, Ax(axes, n), D(tgt, n), D(mid, 2), 0, mode, CMax(c, crd), 0); }
        public static short dmc_conti_helix_move_center(ushort c, ushort crd, ushort n, ushort[] axes, int[] tgt, int[] cen, ushort dir, int lead, ushort mode) { return S(c).CArc(crd, Ax(axes, n), D(tgt, n), D(cen, 2), dir, 0, mode, CMax(c, crd), 0); }
        public static short dmc_conti_helix_move_radius(ushort c, ushort crd, ushort n, ushort[] axes, int[] tgt, int r, ushort dir, int lead, ushort mode) { return S(c).CArcR(crd, Ax(axes, n), D(tgt, n), r, dir, 0, mode, CMax(c, crd), 0); }
        public static short dmc_conti_helix_move_3points(ushort c, ushort crd, ushort n, ushort[] axes, int[] tgt, int[] mid, int lead, ushort mode) { return S(c).CArc3(crd, Ax(axes, n), D(tgt, n), D(mid, 2), 0, mode, CMax(c, crd), 0); }
        public static short dmc_conti_line_unit(ushort c, ushort crd, ushort n, ushort[] axes, double[] tgt, ushort mode, int mark) { return S(c).CLine(crd, Ax(axes, n), Pulse(c, axes, tgt, n), mode, CMaxU(c, crd, axes), mark); }
        public static short dmc_conti_arc_move_center_unit(ushort c, ushort crd, ushort n, ushort[] axes, double[] tgt, double[] cen, ushort dir, int circle, ushort mode, int mark) { return S(c).CArc(crd, Ax(axes, n), Pulse(c, axes, tgt, n), Pulse(c, axes, cen, 2), dir, circle, mode, CMaxU(c, crd, axes), mark); }
        public static short dmc_conti_arc_move_radius_unit(ushort c, ushort crd, ushort n, ushort[] axes, double[] tgt, double r, ushort dir, int circle, ushort mode, int mark) { return S(c).CArcR(crd, Ax(axes, n), Pulse(c, axes, tgt, n), r * Eq(c, axes[0]), dir, circle, mode, CMaxU(c, crd, axes), mark); }
        public static short dmc_conti_arc_move_3points_unit(ushort c, ushort crd, ushort n, ushort[] axes, double[] tgt, double[] mid, int circle, ushort mode, int mark) { return S(c).CArc3(crd, Ax(axes, n), Pulse(c, axes, tgt, n), Pulse(c, axes, mid, 2), circle, mode, CMaxU(c, crd, axes), mark); }
        public static short dmc_conti_delay(ushort c, ushort crd, double ms) { return S(c).ListAdd(crd, S(c).Wait(crd, ms / 1000, null), 0); }
        public static short dmc_conti_delay(ushort c, ushort crd, double sec, int mark) { return S(c).ListAdd(crd, S(c).Wait(crd, sec, null), mark); }
        public static short dmc_conti_wait_input(ushort c, ushort crd, ushort bit, ushort on, double timeout, long mark) { SimCard s = S(c); return s.ListAdd(crd, s.Wait(crd, s.RIn(0, bit) == on ? 0 : timeout / 1000, null), (int)mark); }
        public static short dmc_conti_write_outbit(ushort c, ushort crd, ushort bit, ushort on, double rev) { SimCard s = S(c); return s.CAct(crd, () => s.Out(0, bit, on, rev)); }
        public static short dmc_conti_reverse_outbit(ushort c, ushort crd, ushort bit, double ms) { SimCard s = S(c); return s.CAct(crd, () => s.Reverse(0, bit, ms)); }
        public static short dmc_conti_delay_outbit(ushort c, ushort crd, ushort bit, ushort on, double ms) { SimCard s = S(c); return s.CAct(crd, () => SimCard.Later(ms, () => s.WBit(0, bit, on))); }
        public static short dmc_conti_delay_outbit_to_start(ushort c, ushort crd, ushort bit, ushort on, double delay, ushort mode, double rev) { SimCard s = S(c); return s.CAct(crd, () => s.Out(0, bit, on, rev)); }
        public static short dmc_conti_delay_outbit_to_stop(ushort c, ushort crd, ushort bit, ushort on, double delay, double rev) { SimCard s = S(c); return s.CAct(crd, () => s.Out(0, bit, on, rev)); }
        public static short dmc_conti_ahead_outbit_to_stop(ushort c, ushort crd, ushort bit, ushort on, double ahead, ushort mode, double rev) { SimCard s = S(c); return s.CAct(crd, () => s.Out(0, bit, on, rev)); }
        public static short dmc_conti_accurate_outbit_unit(ushort c, ushort crd, ushort no, ushort on, ushort axis, double pos, ushort src, double rev) { SimCard s = S(c); return s.CAct(crd, () => s.Out(0, no, on, rev)); }
        public static short dmc_conti_set_pwm_output(ushort c, ushort crd, ushort no, double duty, double fre) { SimCard s = S(c); return s.CAct(crd, () => s.Set("pwm" + no, duty, fre)); }
    }
}
