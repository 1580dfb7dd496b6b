// 代替运动控制卡的厂商函数库中的 DMC1C80 类（d1c80_* 函数）：建立在仿真卡核心 SimCard 上，
// 有一张 12 轴卡（卡 0）。轴号为全局轴号 卡号*12+轴；锁存、比较、急停、IO、插补速度按卡设置。返回 0 表示成功。
using System;

namespace FenroFen
{
    public class DMC1C80
    {
        const int OrgBit = 0x04;                 // 轴 IO 状态中的原点位
        static readonly SimCard S = SimCard.Of("DMC1C80");
        static double[] G(string k, params double[] d) { return S.Get(k, d); }
        static ushort U(double v) { return SimCard.U(v); }
        static int I(double v) { return SimCard.I(v); }
        static double AxMax(int a) { return G("prof" + a, 0, 10000, 0.1, 0.1, 0)[1]; }
        static double VMax(int card) { return G("vp" + card, 0, 10000, 0.1, 0.1)[1]; }
        static short Arc(ushort[] axes, int[] tgt, int[] cen, ushort dir, int mode) { int[] ax = SimCard.Ints(axes, 2, 0); return S.ArcTo(0, ax, SimCard.D(SimCard.Take(tgt, 2)), SimCard.D(SimCard.Take(cen, 2)), dir, 0, mode, VMax(ax[0] / 12)); }

        // 板卡
        public static short d1c80_board_init() { return 1; }
        public static short d1c80_board_close() { return 0; }
        public static short d1c80_board_reset(ushort card) { return S.StopAll(); }
        public static short d1c80_get_card_version(ushort card) { return 1; }
        public static short d1c80_get_card_soft_version(ushort card, ref ushort firm, ref uint sub) { firm = 1; sub = 0; return 0; }
        public static uint d1c80_get_lib_version() { return 1; }
        public static uint d1c80_get_total_axes(ushort card) { return 12; }

        // 轴参数
        public static short d1c80_config_softlimit(ushort a, ushort en, ushort src, ushort act, int n, int p) { return S.Set("sl" + a, en, src, act, n, p); }
        public static short d1c80_get_config_softlimit(ushort a, ref ushort en, ref ushort src, ref ushort act, ref int n, ref int p) { double[] v = G("sl" + a, 0, 0, 0, 0, 0); en = U(v[0]); src = U(v[1]); act = U(v[2]); n = I(v[3]); p = I(v[4]); return 0; }
        public static uint d1c80_Enable_EL_PIN(ushort a, ushort en) { S.Set("elen" + a, en); return 0; }
        public static uint d1c80_get_Enable_EL_PIN(ushort a, ref ushort en) { en = U(G("elen" + a, 0)[0]); return 0; }
        public static short d1c80_config_EL_PIN(ushort a, ushort logic, ushort mode) { return S.Set("el" + a, logic, mode); }
        public static short d1c80_get_config_EL_PIN(ushort a, ref ushort logic, ref ushort mode) { double[] v = G("el" + a, 0, 0); logic = U(v[0]); mode = U(v[1]); return 0; }
        public static short d1c80_config_EMG_PIN(ushort card, ushort en, ushort logic) { return S.Set("emg" + card, en, logic); }
        public static short d1c80_get_config_EMG_PIN(ushort card, ref ushort en, ref ushort logic) { double[] v = G("emg" + card, 0, 0); en = U(v[0]); logic = U(v[1]); return 0; }
        public static short d1c80_set_profile_Extern(ushort a, double min, double max, double tacc, double tdec, double stop) { return S.Set("prof" + a, min, max, tacc, tdec, stop); }
        public static short d1c80_get_profile_Extern(ushort a, ref double min, ref double max, ref double tacc, ref double tdec, ref double stop) { double[] v = G("prof" + a, 0, 10000, 0.1, 0.1, 0); min = v[0]; max = v[1]; tacc = v[2]; tdec = v[3]; stop = v[4]; return 0; }
        public static short d1c80_set_s_profile(ushort a, double para) { return S.Set("sp" + a, para); }
        public static short d1c80_get_s_profile(ushort a, ref double para) { para = G("sp" + a, 0)[0]; return 0; }
        public static short d1c80_set_vector_profile(ushort card, double v1, double max, double tacc, double tdec) { return S.Set("vp" + card, v1, max, tacc, tdec); }
        public static short d1c80_get_vector_profile(ushort card, ref double v1, ref double max, ref double tacc, ref double tdec) { double[] v = G("vp" + card, 0, 10000, 0.1, 0.1); v1 = v[0]; max = v[1]; tacc = v[2]; tdec = v[3]; return 0; }
        public static short d1c80_set_pulse_outmode(ushort a, ushort mode) { return S.Set("pulse" + a, mode); }
        public static short d1c80_get_pulse_outmode(ushort a, ref ushort mode) { mode = U(G("pulse" + a, 0)[0]); return 0; }
        public static short d1c80_counter_config(ushort a, ushort mode) { return S.Set("cnt" + a, mode); }
        public static short d1c80_get_counter_config(ushort a, ref ushort mode) { mode = U(G("cnt" + a, 0)[0]); return 0; }
        public static short d1c80_config_EZ_PIN(ushort a, ushort logic, ushort mode) { return S.Set("ez" + a, logic, mode); }
        public static short d1c80_get_config_EZ_PIN(ushort a, ref ushort logic, ref ushort mode) { double[] v = G("ez" + a, 0, 0); logic = U(v[0]); mode = U(v[1]); return 0; }
        public static short d1c80_config_LTC_PIN(ushort a, ushort logic, ushort mode) { return S.Set("ltc" + a, logic, mode); }
        public static short d1c80_get_config_LTC_PIN(ushort a, ref ushort logic, ref ushort mode) { double[] v = G("ltc" + a, 0, 0); logic = U(v[0]); mode = U(v[1]); return 0; }
        public static short d1c80_config_INP_PIN(ushort a, ushort en, ushort logic) { return S.Set("inp" + a, en, logic); }
        public static short d1c80_get_config_INP_PIN(ushort a, ref ushort en, ref ushort logic) { double[] v = G("inp" + a, 0, 0); en = U(v[0]); logic = U(v[1]); return 0; }
        public static short d1c80_config_ERC_PIN(ushort a, ushort en, ushort logic, ushort width, ushort off) { return S.Set("erc" + a, en, logic, width, off); }
        public static short d1c80_get_config_ERC_PIN(ushort a, ref ushort en, ref ushort logic, ref ushort width, ref ushort off) { double[] v = G("erc" + a, 0, 0, 0, 0); en = U(v[0]); logic = U(v[1]); width = U(v[2]); off = U(v[3]); return 0; }
        public static short d1c80_config_ALM_PIN(ushort a, ushort en, ushort logic, ushort act) { return S.Set("alm" + a, en, logic, act); }
        public static short d1c80_get_config_ALM_PIN(ushort a, ref ushort en, ref ushort logic, ref ushort act) { double[] v = G("alm" + a, 0, 0, 0); en = U(v[0]); logic = U(v[1]); act = U(v[2]); return 0; }
        public static short d1c80_config_HOME_PIN_logic(ushort a, ushort logic, ushort filter) { return S.Set("org" + a, logic, filter); }
        public static short d1c80_get_config_HOME_PIN_logic(ushort a, ref ushort logic, ref ushort filter) { double[] v = G("org" + a, 0, 0); logic = U(v[0]); filter = U(v[1]); return 0; }
        public static short d1c80_config_home_mode(ushort a, ushort dir, double vel, ushort mode, ushort ez) { return S.Set("home" + a, dir, vel, mode, ez); }
        public static short d1c80_get_config_home_mode(ushort a, ref ushort dir, ref double vel, ref ushort mode, ref ushort ez) { double[] v = G("home" + a, 0, 0, 0, 0); dir = U(v[0]); vel = v[1]; mode = U(v[2]); ez = U(v[3]); return 0; }
        public static short d1c80_set_handwheel_inmode(ushort a, ushort mode, int multi) { return S.Set("hw" + a, mode, multi); }
        public static short d1c80_get_handwheel_inmode(ushort a, ref ushort mode, ref double multi) { double[] v = G("hw" + a, 0, 1); mode = U(v[0]); multi = v[1]; return 0; }
        public static short d1c80_set_backlash(ushort a, int v) { return S.Set("bl" + a, v); }
        public static short d1c80_get_backlash(ushort a, ref int v) { v = I(G("bl" + a, 0)[0]); return 0; }

        // 运动（定长运动速度取 set_profile_Extern 的最大速度；直线/圆弧取本卡 set_vector_profile 的最大速度）
        public static short d1c80_pmove(ushort a, int dist, ushort mode) { return S.PMove(a, dist, mode, AxMax(a)); }
        public static short d1c80_vmove(ushort a, ushort dir, double vel) { return S.VMove(a, dir, vel); }
        public static short d1c80_change_speed(ushort a, double vel) { return S.ChangeSpeed(a, vel); }
        public static short d1c80_reset_target_position(ushort a, int dist) { return S.ResetTarget(a, dist, -1); }
        public static short d1c80_lineN(ushort n, ushort[] axes, int[] dist, ushort mode) { int[] ax = SimCard.Ints(axes, n, 0); return S.LineTo(0, ax, SimCard.D(SimCard.Take(dist, n)), mode, VMax(n > 0 ? ax[0] / 12 : 0)); }
        public static short d1c80_arc_move(ushort[] axes, int[] tgt, int[] cen, ushort dir) { return Arc(axes, tgt, cen, dir, 1); }
        public static short d1c80_rel_arc_move(ushort[] axes, int[] tgt, int[] cen, ushort dir) { return Arc(axes, tgt, cen, dir, 0); }
        public static short d1c80_home_move(ushort a) { double v = G("home" + a, 0, 0, 0, 0)[1]; return S.Home(a, v > 0 ? v : AxMax(a)); }
        public static short d1c80_handwheel_move(ushort a) { return S.HandMove(a); }
        public static short d1c80_decel_stop(ushort a, double dec) { return S.Stop(a); }
        public static short d1c80_imd_stop(ushort a) { return S.Stop(a); }
        public static short d1c80_emg_stop() { return S.StopAll(); }
        public static short d1c80_check_done(ushort a) { return (short)S.Done(a); }

        // 轴状态
        public static int d1c80_get_position(ushort a) { return S.Pos(a); }
        public static short d1c80_set_position(ushort a, int v) { return S.SetPos(a, v); }
        public static int d1c80_get_encoder(ushort a) { return S.Enc(a); }
        public static short d1c80_set_encoder(ushort a, int v) { return S.SetEnc(a, v); }
        public static double d1c80_read_current_speed(ushort a) { return S.Speed(a); }
        public static short d1c80_axis_io_status(ushort a) { return (short)(S.AtOrg(a) ? OrgBit : 0); }

        // 锁存（按卡使能，锁存编码器值；标志按卡）
        public static short d1c80_config_latch_mode(ushort card, ushort mode) { for (int a = card * 12; a < card * 12 + 12; a++) S.LatchOn(a, true, 1); return S.Set("lm" + card, mode); }
        public static short d1c80_get_config_latch_mode(ushort card, ref ushort mode) { mode = U(G("lm" + card, 0)[0]); return 0; }
        public static int d1c80_get_latch_value(ushort a) { return S.LatchValue(a, int.MaxValue); }
        public static short d1c80_get_latch_flag(ushort card) { int n = 0; for (int a = card * 12; a < card * 12 + 12; a++) n += S.LatchCount(a); return (short)(n > 0 ? 1 : 0); }
        public static short d1c80_reset_latch_flag(ushort card) { for (int a = card * 12; a < card * 12 + 12; a++) S.LatchReset(a); return 0; }

        // 位置比较（每卡一个队列，比较轴为卡内轴号）
        public static short d1c80_compare_config(ushort card, ushort en, ushort axis, ushort src) { S.Set("cmpax" + card, axis); return S.CmpConfig(card, en, src); }
        public static short d1c80_compare_get_config(ushort card, ref ushort en, ref ushort axis, ref ushort src) { en = (ushort)(S.CmpEnabled(card) ? 1 : 0); axis = U(G("cmpax" + card, 0)[0]); src = (ushort)S.CmpSource(card); return 0; }
        public static short d1c80_compare_clear_points(ushort card) { return S.CmpClear(card); }
        public static short d1c80_compare_add_point(ushort card, int pos, ushort dir, ushort action, int para) { return S.CmpAdd(card, card, action, para, new[] { card * 12 + I(G("cmpax" + card, 0)[0]) }, new[] { pos }, new int[] { dir }); }
        public static int d1c80_compare_get_current_point(ushort card) { return S.CmpCurrent(card, 0); }
        public static int d1c80_compare_get_points_runned(ushort card) { return S.CmpRunned(card); }
        public static int d1c80_compare_get_points_remained(ushort card) { return S.CmpRemained(card); }

        // IO（输入全部无效；输出写入后读回）
        public static short d1c80_read_inbit(ushort card, ushort bit) { return (short)S.RIn(card, bit); }
        public static uint d1c80_read_inport(ushort card) { return 0; }
        public static short d1c80_write_outbit(ushort card, ushort bit, ushort on) { return S.WBit(card, bit, on); }
        public static short d1c80_read_outbit(ushort card, ushort bit) { return (short)S.RBit(card, bit); }
        public static uint d1c80_read_outport(ushort card) { return S.RPort(card, 0); }
        public static short d1c80_write_outport(ushort card, uint val) { return S.WPort(card, 0, val); }
    }
}
