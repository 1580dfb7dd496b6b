// 代替运动控制卡的厂商函数库中的 Dmc2410C 类（d2410_* 函数）：建立在仿真卡核心 SimCard 上，
// 有一张 4 轴卡（卡号 0）。轴号为全局轴号 卡号*4+轴；锁存、急停、IO 按卡，比较按 (卡, 队列)。返回 0 表示成功。
using System;

namespace FenroFen
{
    public class Dmc2410C
    {
        static readonly SimCard S = SimCard.Of("Dmc2410C");
        static double[] G(string k, params double[] d) { return S.Get(k, d); }
        static ushort U(double v) { return SimCard.U(v); }
        static int I(double v) { return SimCard.I(v); }
        static double AxMax(int a) { return G("prof" + a, 0, 10000, 0.1, 0.1, 0)[1]; }
        static double VMax() { return G("vp", 0, 10000, 0.1, 0.1)[1]; }
        static short Line(int[] ax, int[] d, int mode) { return S.LineTo(0, ax, SimCard.D(d), mode, VMax()); }
        static short Arc(ushort[] axes, int[] tgt, int[] cen, ushort dir, int mode) { return S.ArcTo(0, SimCard.Ints(axes, 2, 0), SimCard.D(SimCard.Take(tgt, 2)), SimCard.D(SimCard.Take(cen, 2)), dir, 0, mode, VMax()); }
        static int Q(int card, int queue) { return card * 16 + queue; }

        // 板卡
        public static ushort d2410_board_init() { return 1; }
        public static short d2410_board_close() { return 0; }
        public static short d2410_board_rest() { return S.StopAll(); }
        public static short d2410_get_CardIdList(ushort[] ids) { ids[0] = 0; return 0; }

        // 轴参数
        public static short d2410_config_softlimit(ushort a, ushort en, ushort src, ushort act, int n, int p) { return S.Set("sl" + a, en, src, act, n, p); }
        public static short d2410_get_config_softlimit(ushort a, ref ushort en, ref ushort src, ref ushort act, ref int n, ref int p) { double[] v = G("sl" + a, 0, 0, 0, 0, 0); en = U(v[0]); src = U(v[1]); act = U(v[2]); n = I(v[3]); p = I(v[4]); return 0; }
        public static uint d2410_Enable_EL_PIN(ushort a, ushort en) { S.Set("elen" + a, en); return 0; }
        public static uint d2410_get_Enable_EL_PIN(ushort a, ref ushort en) { en = U(G("elen" + a, 0)[0]); return 0; }
        public static short d2410_config_EL_MODE(ushort a, ushort mode) { return S.Set("el" + a, mode); }
        public static uint d2410_get_config_EL_MODE(ushort a, ref ushort mode) { mode = U(G("el" + a, 0)[0]); return 0; }
        public static short d2410_config_EMG_PIN(ushort card, ushort en, ushort logic) { return S.Set("emg" + card, en, logic); }
        public static short d2410_get_config_EMG_PIN(ushort card, ref ushort en, ref ushort logic) { double[] v = G("emg" + card, 0, 0); en = U(v[0]); logic = U(v[1]); return 0; }
        public static short d2410_set_profile_Extern(ushort a, double min, double max, double tacc, double tdec, double stop) { return S.Set("prof" + a, min, max, tacc, tdec, stop); }
        public static short d2410_get_profile_Extern(ushort a, ref double min, ref double max, ref double tacc, ref double tdec, ref double stop) { double[] v = G("prof" + a, 0, 10000, 0.1, 0.1, 0); min = v[0]; max = v[1]; tacc = v[2]; tdec = v[3]; stop = v[4]; return 0; }
        public static uint d2410_set_st_profile_Extern(ushort a, double min, double max, double tacc, double tdec, double tsacc, double tsdec, double stop) { S.Set("st" + a, tsacc, tsdec); return (uint)S.Set("prof" + a, min, max, tacc, tdec, stop); }
        public static short d2410_set_vector_profile(double min, double max, double tacc, double tdec) { return S.Set("vp", min, max, tacc, tdec); }
        public static short d2410_set_pulse_outmode(ushort a, ushort mode) { return S.Set("pulse" + a, mode); }
        public static short d2410_get_pulse_outmode(ushort a, ref ushort mode) { mode = U(G("pulse" + a, 0)[0]); return 0; }
        public static short d2410_counter_config(ushort a, ushort mode) { return S.Set("cnt" + a, mode); }
        public static short d2410_get_counter_config(ushort a, ref ushort mode) { mode = U(G("cnt" + a, 0)[0]); return 0; }
        public static short d2410_config_EZ_PIN(ushort a, ushort logic, ushort mode) { return S.Set("ez" + a, logic, mode); }
        public static short d2410_get_config_EZ_PIN(ushort a, ref ushort logic, ref ushort mode) { double[] v = G("ez" + a, 0, 0); logic = U(v[0]); mode = U(v[1]); return 0; }
        public static short d2410_config_LTC_PIN(ushort a, ushort logic, ushort mode) { return S.Set("ltc" + a, logic, mode); }
        public static short d2410_get_config_LTC_PIN(ushort a, ref ushort logic, ref ushort mode) { double[] v = G("ltc" + a, 0, 0); logic = U(v[0]); mode = U(v[1]); return 0; }
        public static short d2410_config_INP_PIN(ushort a, ushort en, ushort logic) { return S.Set("inp" + a, en, logic); }
        public static short d2410_get_config_INP_PIN(ushort a, ref ushort en, ref ushort logic) { double[] v = G("inp" + a, 0, 0); en = U(v[0]); logic = U(v[1]); return 0; }
        public static short d2410_config_ERC_PIN(ushort a, ushort en, ushort logic, ushort width, ushort off) { return S.Set("erc" + a, en, logic, width, off); }
        public static short d2410_get_config_ERC_PIN(ushort a, ref ushort en, ref ushort logic, ref ushort width, ref ushort off) { double[] v = G("erc" + a, 0, 0, 0, 0); en = U(v[0]); logic = U(v[1]); width = U(v[2]); off = U(v[3]); return 0; }
        public static short d2410_config_ALM_PIN_Extern(ushort a, ushort en, ushort logic, ushort all, ushort act) { return S.Set("alm" + a, en, logic, all, act); }
        public static short d2410_get_config_ALM_PIN(ushort a, ref ushort logic, ref ushort act) { double[] v = G("alm" + a, 0, 0, 0, 0); logic = U(v[1]); act = U(v[3]); return 0; }
        public static short d2410_set_HOME_pin_logic(ushort a, ushort logic, ushort filter) { return S.Set("org" + a, logic, filter); }
        public static short d2410_get_config_HOME_PIN_logic(ushort a, ref ushort logic, ref ushort filter) { double[] v = G("org" + a, 0, 0); logic = U(v[0]); filter = U(v[1]); return 0; }
        public static short d2410_config_home_mode(ushort a, ushort mode, ushort ez) { return S.Set("home" + a, mode, ez); }
        public static short d2410_get_config_home_mode(ushort a, ref ushort mode, ref ushort ez) { double[] v = G("home" + a, 0, 0); mode = U(v[0]); ez = U(v[1]); return 0; }
        public static short d2410_set_handwheel_inmode(ushort a, ushort mode, int multi) { return S.Set("hw" + a, mode, multi); }

        // 运动（速度取 set_profile_Extern 的最大速度；直线/圆弧取 d2410_set_vector_profile 的最大速度）
        public static short d2410_ex_t_pmove(ushort a, int dist, ushort mode) { return S.PMove(a, dist, mode, AxMax(a)); }
        public static uint d2410_ex_s_pmove(ushort a, int dist, ushort mode) { return (uint)S.PMove(a, dist, mode, AxMax(a)); }
        public static short d2410_t_vmove(ushort a, ushort dir) { return S.VMove(a, dir, AxMax(a)); }
        public static uint d2410_s_vmove(ushort a, ushort dir) { return (uint)S.VMove(a, dir, AxMax(a)); }
        public static short d2410_change_speed(ushort a, double vel) { return S.ChangeSpeed(a, vel); }
        public static short d2410_reset_target_position(ushort a, int dist) { return S.ResetTarget(a, dist, -1); }
        public static short d2410_t_line2(ushort a1, int d1, ushort a2, int d2, ushort mode) { return Line(new int[] { a1, a2 }, new[] { d1, d2 }, mode); }
        public static short d2410_t_line3(ushort[] axes, int d1, int d2, int d3, ushort mode) { return Line(SimCard.Ints(axes, 3, 0), new[] { d1, d2, d3 }, mode); }
        public static short d2410_t_line4(ushort card, int d1, int d2, int d3, int d4, ushort mode) { int b = card * 4; return Line(new[] { b, b + 1, b + 2, b + 3 }, new[] { d1, d2, d3, d4 }, mode); }
        public static short d2410_arc_move(ushort[] axes, int[] tgt, int[] cen, ushort dir) { return Arc(axes, tgt, cen, dir, 1); }
        public static short d2410_rel_arc_move(ushort[] axes, int[] tgt, int[] cen, ushort dir) { return Arc(axes, tgt, cen, dir, 0); }
        public static short d2410_home_move(ushort a, ushort mode, ushort velMode) { return S.Home(a, AxMax(a)); }
        public static short d2410_handwheel_move(ushort a) { return S.HandMove(a); }
        public static short d2410_decel_stop(ushort a, double dec) { return S.Stop(a); }
        public static short d2410_imd_stop(ushort a) { return S.Stop(a); }
        public static short d2410_emg_stop() { return S.StopAll(); }
        public static short d2410_check_done(ushort a) { return (short)S.Done(a); }

        // 轴状态：axis_io_status 的 0x4000 为原点（轴在位置 0）；get_rsts 的 0x200/0x800 为正/负软限位
        public static int d2410_get_position(ushort a) { return S.Pos(a); }
        public static short d2410_set_position(ushort a, int v) { return S.SetPos(a, v); }
        public static int d2410_get_encoder(ushort a) { return S.Enc(a); }
        public static short d2410_set_encoder(ushort a, int v) { return S.SetEnc(a, v); }
        public static double d2410_read_current_speed(ushort a) { return S.Speed(a); }
        public static ushort d2410_axis_io_status(ushort a) { return (ushort)(S.AtOrg(a) ? 0x4000 : 0); }
        public static uint d2410_get_rsts(ushort a) { int s = S.SoftLimit(a, "sl" + a); return (uint)(((s & 1) != 0 ? 0x200 : 0) | ((s & 2) != 0 ? 0x800 : 0)); }
        public static int d2410_get_address_time(ushort a) { return (int)(SimCard.Now * 1000); }
        public static int d2410_get_address_position(ushort a) { return S.Enc(a); }
        public static int d2410_get_address_speed(ushort a) { return (int)S.Speed(a); }
        public static short d2410_write_SEVON_PIN(ushort a, ushort on) { return S.Set("sevon" + a, on); }
        public static int d2410_read_SEVON_PIN(ushort a) { return I(G("sevon" + a, 0)[0]); }
        public static short d2410_read_RDY_PIN(ushort a) { return 0; }
        public static short d2410_write_ERC_PIN(ushort a, ushort sel) { return S.Set("ercpin" + a, sel); }
        public static uint d2410_write_CMP_PIN(ushort a, ushort on) { return (uint)S.Set("cmppin" + a, on); }
        public static int d2410_read_CMP_PIN(ushort a) { return I(G("cmppin" + a, 0)[0]); }

        // 原点锁存（按轴）
        public static short d2410_set_homelatch_mode(ushort a, ushort en, ushort logic) { S.HomeLatchOn(a, en != 0); return S.Set("hl" + a, en, logic); }
        public static short d2410_get_homelatch_mode(ushort a, ref ushort en, ref ushort logic) { double[] v = G("hl" + a, 0, 0); en = U(v[0]); logic = U(v[1]); return 0; }
        public static short d2410_get_homelatch_flag(ushort a) { return (short)S.HomeFlag(a); }
        public static short d2410_reset_homelatch_flag(ushort a) { return S.HomeReset(a); }
        public static int d2410_get_homelatch_value(ushort a) { return S.HomeValue(a); }

        // 锁存（按卡使能，锁存编码器值；标志按卡）
        public static short d2410_config_latch_mode(ushort card, ushort mode) { for (int a = card * 4; a < card * 4 + 4; a++) S.LatchOn(a, true, 1); return S.Set("lm" + card, mode); }
        public static short d2410_get_config_latch_mode(ushort card, ref ushort mode) { mode = U(G("lm" + card, 0)[0]); return 0; }
        public static int d2410_get_latch_value(ushort a) { return S.LatchValue(a, int.MaxValue); }
        public static short d2410_get_latch_flag(ushort card) { int n = 0; for (int a = card * 4; a < card * 4 + 4; a++) n += S.LatchCount(a); return (short)(n > 0 ? 1 : 0); }
        public static short d2410_reset_latch_flag(ushort card) { for (int a = card * 4; a < card * 4 + 4; a++) S.LatchReset(a); return 0; }

        // 位置比较（按卡和队列；输出位号从 1 起，动作 11、13 时参数不是位号，输出到位 0）
        public static short d2410_compare_config_Extern(ushort card, ushort q, ushort en, ushort axis, ushort src) { S.Set("cmpax" + Q(card, q), axis); return S.CmpConfig(Q(card, q), en, src); }
        public static short d2410_compare_get_config_Extern(ushort card, ushort q, ref ushort en, ref ushort axis, ref ushort src) { en = (ushort)(S.CmpEnabled(Q(card, q)) ? 1 : 0); axis = U(G("cmpax" + Q(card, q), 0)[0]); src = (ushort)S.CmpSource(Q(card, q)); return 0; }
        public static short d2410_compare_clear_points_Extern(ushort card, ushort q) { return S.CmpClear(Q(card, q)); }
        public static short d2410_compare_add_point_Extern(ushort card, ushort q, int pos, ushort dir, ushort action, uint para)
        {
            int bit = action == 11 || action == 13 || para == 0 ? 0 : (int)para - 1;
            return S.CmpAdd(Q(card, q), card, action, bit, new[] { card * 4 + I(G("cmpax" + Q(card, q), 0)[0]) }, new[] { pos }, new int[] { dir });
        }
        public static int d2410_compare_get_current_point_Extern(ushort card, ushort q) { return S.CmpCurrent(Q(card, q), 0); }
        public static int d2410_compare_get_points_runned_Extern(ushort card, ushort q) { return S.CmpRunned(Q(card, q)); }
        public static int d2410_compare_get_points_remained_Extern(ushort card, ushort q) { return S.CmpRemained(Q(card, q)); }

        // IO（输入全部无效；输出写入后读回）
        public static short d2410_read_inbit(ushort card, ushort bit) { return (short)S.RIn(card, bit); }
        public static uint d2410_read_inport(ushort card) { return 0; }
        public static short d2410_write_outbit(ushort card, ushort bit, ushort on) { return S.WBit(card, bit, on); }
        public static short d2410_read_outbit(ushort card, ushort bit) { return (short)S.RBit(card, bit); }
        public static uint d2410_read_outport(ushort card) { return S.RPort(card, 0); }
        public static short d2410_write_outport(ushort card, uint val) { return S.WPort(card, 0, val); }
    }
}
