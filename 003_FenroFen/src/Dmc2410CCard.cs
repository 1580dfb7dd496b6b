/*
 * Adapts the IDMCCard<T> motion-card interface onto the static Dmc2410C driver functions, mostly
 * by forwarding arguments and casting the driver's result to the interface's return type. Per-axis
 * calls first fold the card number and the card-local axis into one flat axis index, CardNo times
 * four plus axis. Digital I/O port, emergency-stop, latch-mode and compare-queue calls instead
 * hand CardNo to the driver as it stands. The only state shared beyond the class is
 * GlobalVariables.m_inInit, which board_init raises and board_close lowers, and board_close
 * reaches the driver only while that count is above zero. Where the interface and the driver split
 * a setting differently, as for EL hard limits, the set method packs the caller's fields into one
 * driver code and the matching get method unpacks it.
 */
using System;

namespace FenroFen
{
    /// <summary>
    /// Keeps no card handle or per-card state of its own; each call reaches the driver with indexes
    /// computed from its own arguments, so one instance serves any CardNo passed in.
    /// </summary>
    public class DMC2410CCard<T> : FenroFen.IDMCCard<T>
    {
        /// <summary>
        /// Axes per card, used as the stride when folding (CardNo, axis) into the driver's flat
        /// axis index: card 2, axis 3 gives 2 * 4 + 3 = 11. The product is computed in int and then
        /// cast to UInt16. An axis number above 3 lands in the next card's range: card 0, axis 5
        /// gives index 5, the same as card 1, axis 1.
        /// </summary>
        private UInt16 m_axisNum = 4;
        public DMC2410CCard()
        {
        }

        /// <summary>
        /// Raises the shared counter before calling d2410_board_init, whatever that call returns,
        /// so the counter records calls made rather than successful opens. The driver's result goes
        /// back unchanged as the status.
        /// </summary>
        public UInt16 board_init()
        {
            FenroFen.GlobalVariables.m_inInit++;
            UInt16 rtn = (FenroFen.Dmc2410C.d2410_board_init());
            return rtn;
        }

        /// <summary>
        /// Calls d2410_board_close only while the shared counter is positive, lowering it by one
        /// each time; once the counter is zero the method returns 0 without a driver call. Two
        /// board_init calls followed by three board_close calls reach the driver twice, and the
        /// third close does nothing.
        /// </summary>
        public UInt16 board_close()
        {
            if (FenroFen.GlobalVariables.m_inInit > 0)
            {
                FenroFen.GlobalVariables.m_inInit--;
                return ((UInt16)FenroFen.Dmc2410C.d2410_board_close());
            }
            else return 0;
        }

        public UInt16 board_reset()
        {
            UInt16 rtn = (UInt16)(FenroFen.Dmc2410C.d2410_board_rest());
            return rtn;
        }

        public UInt16 get_CardInfList(ref UInt16 CardNo, UInt32[] CardTypeList, UInt16[] CardIdList)
        {
            return 0;
        }

        public UInt16 get_card_version(UInt16 CardNo, ref UInt32 CardVersion)
        {
            return 0;
        }

        public UInt16 get_card_soft_version(UInt16 CardNo, ref UInt32 FirmID, ref UInt32 SubFirmID)
        {
            return 0;
        }

        public UInt16 get_card_lib_version(ref UInt32 LibVer)
        {
            return 0;
        }

        public UInt16 get_total_axes(UInt16 CardNo, ref UInt32 TotalAxis)
        {
            return 0;
        }

        public UInt16 set_AxisIoMap(UInt16 CardNo, UInt16 Axis, UInt16 IoType, UInt16 MapIoType, UInt16 MapIoIndex, double Filter)
        {
            return 0;
        }

        public UInt16 get_AxisIoMap(UInt16 CardNo, UInt16 Axis, UInt16 IoType, ref UInt16 MapIoType, ref UInt16 MapIoIndex, ref double Filter)
        {
            return 0;
        }

        public UInt16 download_configfile(UInt16 CardNo, string FileName)
        {
            return 0;
        }
        // -------------- 软限位常规设置部分函数 ----------------
        public UInt16 set_softlimit(UInt16 CardNo, UInt16 axis, UInt16 enable, UInt16 source_sel, UInt16 SL_action, int N_limit, int P_limit)
        {
            // Flat index for the driver, e.g. card 1, axis 2 gives 1 * 4 + 2 = 6; the same folding
            // recurs in most per-axis methods below.
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_config_softlimit(axisNum, enable, source_sel, SL_action, N_limit, P_limit));
        }

        /// <summary>
        /// The ref arguments are forwarded by reference, so the driver writes straight into the
        /// caller's variables. The returned code is the driver's own, cast to UInt16.
        /// </summary>
        public UInt16 get_softlimit(UInt16 CardNo, UInt16 axis, ref UInt16 enable, ref UInt16 source_sel, ref UInt16 SL_action, ref int N_limit, ref int P_limit)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_get_config_softlimit(axisNum, ref enable, ref source_sel, ref SL_action, ref N_limit, ref P_limit));
        }

        /// <summary>
        /// Works in two driver steps: enabling EL detection, then setting the trigger logic and
        /// stop mode. If the enable call returns non-zero, that code is returned at once and the
        /// mode call is never made. After an error, only the enable step can have been attempted.
        /// </summary>
        public UInt16 set_el_mode(UInt16 CardNo, UInt16 axis, UInt16 enable, UInt16 el_logic, UInt16 el_mode)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            UInt32 uRet = 0;
            UInt16 tmp = 0;
            //使能EL硬限位的信号检测功能
            uRet = FenroFen.Dmc2410C.d2410_Enable_EL_PIN(axisNum, enable);
            if (uRet != 0)
            {
                return (UInt16)uRet;
            }

            // Packs the two flags into the driver's single code 0 to 3, with logic as the high bit
            // and mode as the low bit; any non-zero value counts as 1. el_logic = 1 and el_mode =
            // 0 give 2, and el_logic = 7 and el_mode = 9 give 3.
            if (el_logic == 0)
            {
                if (el_mode == 0)
                {
                    tmp = 0;
                }
                else
                    tmp = 1;
            }
            else
            {
                if (el_mode == 0)
                    tmp = 2;
                else
                    tmp = 3;
            }
            //设置EL硬限位触发逻辑和EL硬号限位停止方式
            return (UInt16)(FenroFen.Dmc2410C.d2410_config_EL_MODE(axisNum, tmp));
        }

        /// <summary>
        /// Reverses set_el_mode: the enable flag is read first, and an error there returns before
        /// the mode is read. The code from d2410_get_config_EL_MODE is decoded whatever that call
        /// returned.
        /// </summary>
        public UInt16 get_el_mode(UInt16 CardNo, UInt16 axis, ref UInt16 enable, ref UInt16 el_logic, ref UInt16 el_mode)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            UInt32 uRet = 0;
            UInt16 tmp = 0;

            uRet = FenroFen.Dmc2410C.d2410_get_Enable_EL_PIN(axisNum, ref enable);
            if (uRet != 0)
            {
                return (UInt16)uRet;
            }

            uRet = FenroFen.Dmc2410C.d2410_get_config_EL_MODE(axisNum, ref tmp);
            // tmp starts at 0, so an unchanged tmp decodes as logic 0, mode 0. A code outside 0 to
            // 3 matches none of the four tests and leaves el_logic and el_mode holding the
            // caller's values.
            if (tmp == 0)
            {
                el_logic = 0;
                el_mode = 0;
            }
            if (tmp == 1)
            {
                el_logic = 0;
                el_mode = 1;
            }
            // Code 2 decodes to el_logic 1, el_mode 0, the inverse of the packing in set_el_mode.
            if (tmp == 2)
            {
                el_logic = 1;
                el_mode = 0;
            }
            if (tmp == 3)
            {
                el_logic = 1;
                el_mode = 1;
            }
            return (UInt16)uRet;
        }

        /// <summary>
        /// The emergency-stop input is configured per card: CardNo goes to the driver unfolded and
        /// axis is not passed. Calls for any axis of one card therefore change the same setting.
        /// </summary>
        public UInt16 set_emg_mode(UInt16 CardNo, UInt16 axis, UInt16 enable, UInt16 emg_logic)
        {
            return (UInt16)(FenroFen.Dmc2410C.d2410_config_EMG_PIN(CardNo, enable, emg_logic));
        }

        /// <summary>
        /// Reads the same card-wide setting, so the axis argument does not change the result.
        /// </summary>
        public UInt16 get_emg_mode(UInt16 CardNo, UInt16 axis, ref UInt16 enable, ref UInt16 emg_logic)
        {
            return (UInt16)(FenroFen.Dmc2410C.d2410_get_config_EMG_PIN(CardNo, ref enable, ref emg_logic));
        }

        public UInt16 set_dstp_mode(UInt16 CardNo, UInt16 axis, UInt16 enable, UInt16 logic, UInt32 time)
        {
            return 0;
        }

        public UInt16 get_dstp_mode(UInt16 CardNo, UInt16 axis, ref UInt16 enable, ref UInt16 logic, ref UInt32 time)
        {
            return 0;
        }
        //------------ 常规设置部分函数 -------------------
        public UInt16 set_profile(UInt16 CardNo, UInt16 axis, double Min_Vel, double Max_Vel, double Tacc, double Tdec, double stop_vel)
        {
            // Min_Vel, Max_Vel, Tacc, Tdec and stop_vel pass to the driver in the order received,
            // with no unit conversion here. get_profile reads the same five values back through
            // its ref arguments.
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_set_profile_Extern(axisNum, Min_Vel, Max_Vel, Tacc, Tdec, stop_vel));
        }

        public UInt16 get_profile(UInt16 CardNo, UInt16 axis, ref double Min_Vel, ref double Max_Vel, ref double Tacc, ref double Tdec, ref double stop_vel)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_get_profile_Extern(axisNum, ref Min_Vel, ref Max_Vel, ref Tacc, ref Tdec, ref stop_vel));
        }

        public UInt16 set_s_profile(UInt16 CardNo, UInt16 axis, UInt16 s_mode, double s_para)
        {
            return 0;
        }

        public UInt16 get_s_profile(UInt16 CardNo, UInt16 axis, UInt16 s_mode, ref double s_para)
        {
            return 0;
        }

        /// <summary>
        /// Only Min_Vel, Max_Vel, Tacc and Tdec reach d2410_set_vector_profile; CardNo, Crd, s_para
        /// and Stop_Vel are not passed.
        /// </summary>
        public UInt16 set_vector_profile_multicoor(UInt16 CardNo, UInt16 Crd, double s_para, double Min_Vel, double Max_Vel, double Tacc, double Tdec, double Stop_Vel)
        {
            return (UInt16)(FenroFen.Dmc2410C.d2410_set_vector_profile(Min_Vel, Max_Vel, Tacc, Tdec));
        }

        public UInt16 get_vector_profile_multicoor(UInt16 CardNo, UInt16 Crd, ref double s_para, ref double Min_Vel, ref double Max_Vel, ref double Tacc, ref double Tdec, ref double Stop_Vel)
        {
            return 0;
        }

        public UInt16 set_pulse_outmode(UInt16 CardNo, UInt16 axis, UInt16 outmode)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_set_pulse_outmode(axisNum, outmode));
        }

        public UInt16 get_pulse_outmode(UInt16 CardNo, UInt16 axis, ref UInt16 outmode)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_get_pulse_outmode(axisNum, ref outmode));
        }
        //----------- 运动指令 ---------------------
        public UInt16 pmove(UInt16 CardNo, UInt16 axis, int Dist, UInt16 posi_mode)
        {
            // Dist and posi_mode go to d2410_ex_t_pmove as received; this method neither converts
            // units nor checks the range of either.
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_ex_t_pmove(axisNum, Dist, posi_mode));
        }

        /// <summary>
        /// Only the flat axis index and dir are passed to d2410_t_vmove; vel is not passed to the
        /// driver.
        /// </summary>
        public UInt16 vmove(UInt16 CardNo, UInt16 axis, UInt16 dir, double vel)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_t_vmove(axisNum, dir));
        }

        public UInt16 PvtTable(UInt16 CardNo, UInt16 iaxis, UInt32 count, double[] pTime, int[] pPos, double[] pVel)
        {
            return 0;
        }

        public UInt16 PvtTablePercent(UInt16 CardNo, UInt16 iaxis, UInt32 count, double[] pTime, int[] pPos, double[] pPercent)
        {
            return 0;
        }

        public UInt16 PvtTableComplete(UInt16 CardNo, UInt16 iaxis, UInt32 count, double[] pTime, int[] pPos, double velBegin, double velEnd)
        {
            return 0;
        }

        public UInt16 PttTable(UInt16 CardNo, UInt16 iaxis, UInt32 count, double[] pTime, int[] pPos)
        {
            return 0;
        }

        public UInt16 PvtMove(UInt16 CardNo, UInt16 AxisNum, UInt16[] AxisList)
        {
            return 0;
        }

        public UInt16 PtsTable(UInt16 CardNo, UInt16 iaxis, UInt32 count, double[] pTime, int[] pPos, double[] pPercent)
        {
            return 0;
        }

        public UInt16 PvtsTable(UInt16 CardNo, UInt16 iaxis, UInt32 count, double[] pTime, int[] pPos, double velBegin, double velEnd)
        {
            return 0;
        }

        /// <summary>
        /// Only the flat index and dist go to the driver; posi_mode is not passed.
        /// </summary>
        public UInt16 reset_target_position(UInt16 CardNo, UInt16 axis, int dist, UInt16 posi_mode)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_reset_target_position(axisNum, dist));
        }

        /// <summary>
        /// Only Curr_Vel reaches d2410_change_speed; Taccdec is not passed.
        /// </summary>
        public UInt16 change_speed(UInt16 CardNo, UInt16 axis, double Curr_Vel, double Taccdec)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_change_speed(axisNum, Curr_Vel));
        }
        //---------- 插补运动 -------------------
        public UInt16 line_multicoor(UInt16 CardNo, UInt16 crd, UInt16 axisNum, UInt16[] axisList, int[] DistList, UInt16 posi_mode)
        {
            // Chooses the driver call by the number of axes. For 2 and 3 axes, entries from
            // axisList go to the driver as they stand, without the CardNo * 4 folding. For 4 axes,
            // CardNo is passed in place of an axis list. Any other count, 0 and 1 included,
            // returns 2 with no driver call. crd is not passed on. The arrays a case reads must
            // hold at least axisNum entries, or indexing throws IndexOutOfRangeException.
            switch (axisNum)
            {
                case 2:
                    return (UInt16)(FenroFen.Dmc2410C.d2410_t_line2(axisList[0], DistList[0], axisList[1], DistList[1], posi_mode));
                case 3:
                    // Copies exactly the first three axis numbers into a new array, so the driver
                    // receives a length-3 array even when axisList is longer; axisList {0, 1, 2,
                    // 3} sends {0, 1, 2}.
                    UInt16[] axisList2 = new UInt16[axisNum];
                    for (int i = 0; i < axisNum; i++)
                    {
                        axisList2[i] = axisList[i];
                    }
                    return (UInt16)(FenroFen.Dmc2410C.d2410_t_line3(axisList2, DistList[0], DistList[1], DistList[2], posi_mode));
                case 4:
                    return (UInt16)(FenroFen.Dmc2410C.d2410_t_line4(CardNo, DistList[0], DistList[1], DistList[2], DistList[3], posi_mode));
                default:
                    return 2;
            }
        }

        /// <summary>
        /// posi_mode 0 selects d2410_rel_arc_move, and any other value selects d2410_arc_move.
        /// CardNo and crd are not passed. AxisList goes to the driver without the CardNo * 4
        /// folding.
        /// </summary>
        public UInt16 arc_move_multicoor(UInt16 CardNo, UInt16 crd, UInt16[] AxisList, int[] Target_Pos, int[] Cen_Pos, UInt16 Arc_Dir, UInt16 posi_mode)
        {
            if (posi_mode == 0)
                return (UInt16)(FenroFen.Dmc2410C.d2410_rel_arc_move(AxisList, Target_Pos, Cen_Pos, Arc_Dir));
            else
                return (UInt16)(FenroFen.Dmc2410C.d2410_arc_move(AxisList, Target_Pos, Cen_Pos, Arc_Dir));
        }
        //-------------- 原点回归 -------------------------
        public UInt16 set_home_pin_logic(UInt16 CardNo, UInt16 axis, UInt16 org_logic, double filter)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            // The cast to UInt16 drops the fraction of filter: 2.7 becomes 2 and 0.5 becomes 0.
            return (UInt16)(FenroFen.Dmc2410C.d2410_set_HOME_pin_logic(axisNum, org_logic, (UInt16)filter));
        }

        /// <summary>
        /// The driver reports the filter as a UInt16 in tmp, which is then widened to double.
        /// filter therefore always comes back as a whole number, even if a fraction was passed to
        /// set_home_pin_logic.
        /// </summary>
        public UInt16 get_home_pin_logic(UInt16 CardNo, UInt16 axis, ref UInt16 org_logic, ref double filter)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            UInt16 tmp = 0;
            UInt16 uRet;
            uRet = (UInt16)(FenroFen.Dmc2410C.d2410_get_config_HOME_PIN_logic(axisNum, ref org_logic, ref tmp));
            filter = tmp;

            return uRet;
        }

        /// <summary>
        /// Only mode and EZ_count reach d2410_config_home_mode; home_dir and vel are not passed.
        /// </summary>
        public UInt16 set_homemode(UInt16 CardNo, UInt16 axis, UInt16 home_dir, double vel, UInt16 mode, UInt16 EZ_count)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_config_home_mode(axisNum, mode, EZ_count));
        }

        /// <summary>
        /// home_dir and vel are not written, so they keep the values the caller passed in.
        /// </summary>
        public UInt16 get_homemode(UInt16 CardNo, UInt16 axis, ref UInt16 home_dir, ref double vel, ref UInt16 home_mode, ref UInt16 Z_count)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_get_config_home_mode(axisNum, ref home_mode, ref Z_count));
        }

        public UInt16 home_move(UInt16 CardNo, UInt16 axis, UInt16 home_mode)
        {
            UInt16 tmp1 = 0, tmp2 = 0;
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            // Reads the configured home mode and EZ count into locals before starting the move.
            // The move itself takes home_mode from the argument, not from the value read, plus a
            // fixed third value of 1.
            FenroFen.Dmc2410C.d2410_get_config_home_mode(axisNum, ref tmp1, ref tmp2);
            return (UInt16)(FenroFen.Dmc2410C.d2410_home_move(axisNum, home_mode, 1));
        }

        /// <summary>
        /// source is not passed; only enable and logic reach the driver.
        /// </summary>
        public UInt16 set_homelatch_mode(UInt16 CardNo, UInt16 axis, UInt16 enable, UInt16 logic, UInt16 source)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_set_homelatch_mode(axisNum, enable, logic));
        }

        /// <summary>
        /// source is not written and keeps the caller's value.
        /// </summary>
        public UInt16 get_homelatch_mode(UInt16 CardNo, UInt16 axis, ref UInt16 enable, ref UInt16 logic, ref UInt16 source)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_get_homelatch_mode(axisNum, ref enable, ref logic));
        }

        public UInt16 get_homelatch_flag(UInt16 CardNo, UInt16 axis)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_get_homelatch_flag(axisNum));
        }

        public UInt16 reset_homelatch_flag(UInt16 CardNo, UInt16 axis)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_reset_homelatch_flag(axisNum));
        }

        /// <summary>
        /// Unlike the methods that return status codes, no UInt16 cast is applied here, so the
        /// latched value is not cut to 16 bits.
        /// </summary>
        public int get_homelatch_value(UInt16 CardNo, UInt16 axis)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (FenroFen.Dmc2410C.d2410_get_homelatch_value(axisNum));
        }
        //---------- 手轮设置 ---------------
        public UInt16 set_handwheel_channel(UInt16 CardNo, UInt16 index)
        {
            return 0;
        }

        public UInt16 get_handwheel_channel(UInt16 CardNo, ref UInt16 index)
        {
            return 0;
        }

        /// <summary>
        /// vh is not passed; only inmode and multi reach d2410_set_handwheel_inmode.
        /// </summary>
        public UInt16 set_handwheel_inmode(UInt16 CardNo, UInt16 axis, UInt16 inmode, int multi, double vh)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_set_handwheel_inmode(axisNum, inmode, multi));
        }

        public UInt16 get_handwheel_inmode(UInt16 CardNo, UInt16 axis, ref UInt16 inmode, ref int multi, ref double vh)
        {
            return 0;
        }

        public UInt16 set_handwheel_inmode_extern(UInt16 CardNo, UInt16 inmode, UInt16 AxisNum, UInt16[] AxisList, int[] multi)
        {
            return 0;
        }

        public UInt16 get_handwheel_inmode_extern(UInt16 CardNo, ref UInt16 inmode, ref UInt16 AxisNum, UInt16[] AxisList, int[] multi)
        {
            return 0;
        }

        public UInt16 handwheel_move(UInt16 CardNo, UInt16 axis)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_handwheel_move(axisNum));
        }
        //------ 编码器和比较输出设置 --------
        public UInt16 set_counter_inmode(UInt16 CardNo, UInt16 axis, UInt16 mode)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_counter_config(axisNum, mode));
        }

        public UInt16 get_counter_inmode(UInt16 CardNo, UInt16 axis, ref UInt16 mode)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_get_counter_config(axisNum, ref mode));
        }

        public int get_encoder(UInt16 CardNo, UInt16 axis)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (int)(FenroFen.Dmc2410C.d2410_get_encoder(axisNum));
        }

        public UInt16 set_encoder(UInt16 CardNo, UInt16 axis, int encoder_value)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_set_encoder(axisNum, encoder_value));
        }

        /// <summary>
        /// filter is not passed to d2410_config_EZ_PIN, so only ez_logic and ez_mode are set.
        /// </summary>
        public UInt16 set_ez_mode(UInt16 CardNo, UInt16 axis, UInt16 ez_logic, UInt16 ez_mode, double filter)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_config_EZ_PIN(axisNum, ez_logic, ez_mode));
        }

        /// <summary>
        /// filter is not written and keeps the caller's value.
        /// </summary>
        public UInt16 get_ez_mode(UInt16 CardNo, UInt16 axis, ref UInt16 ez_logic, ref UInt16 ez_mode, ref double filter)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_get_config_EZ_PIN(axisNum, ref ez_logic, ref ez_mode));
        }

        /// <summary>
        /// filter is not passed to d2410_config_LTC_PIN, so only ltc_logic and ltc_mode are set.
        /// </summary>
        public UInt16 set_ltc_mode(UInt16 CardNo, UInt16 axis, UInt16 ltc_logic, UInt16 ltc_mode, double filter)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_config_LTC_PIN(axisNum, ltc_logic, ltc_mode));
        }

        /// <summary>
        /// filter is not written and keeps the caller's value.
        /// </summary>
        public UInt16 get_ltc_mode(UInt16 CardNo, UInt16 axis, ref UInt16 ltc_logic, ref UInt16 ltc_mode, ref double filter)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_get_config_LTC_PIN(axisNum, ref ltc_logic, ref ltc_mode));
        }

        /// <summary>
        /// Latch mode is set per card: CardNo goes in unfolded, and axis, latch_source and
        /// latch_channel are not passed.
        /// </summary>
        public UInt16 set_latch_mode(UInt16 CardNo, UInt16 axis, UInt16 latch_mode, UInt16 latch_source, UInt16 latch_channel)
        {
            return (UInt16)(FenroFen.Dmc2410C.d2410_config_latch_mode(CardNo, latch_mode));
        }

        /// <summary>
        /// latch_source and latch_channel are not written and keep the caller's values.
        /// </summary>
        public UInt16 get_latch_mode(UInt16 CardNo, UInt16 axis, ref UInt16 latch_mode, ref UInt16 latch_source, ref UInt16 latch_channel)
        {
            return (UInt16)(FenroFen.Dmc2410C.d2410_get_config_latch_mode(CardNo, ref latch_mode));
        }

        public int get_latch_value(UInt16 CardNo, UInt16 axis)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (FenroFen.Dmc2410C.d2410_get_latch_value(axisNum));
        }

        /// <summary>
        /// The latched value is read per axis with the folded index, but this flag and the one
        /// cleared by reset_latch_flag are addressed by CardNo alone.
        /// </summary>
        public UInt16 get_latch_flag(UInt16 CardNo, UInt16 axis)
        {
            return (UInt16)(FenroFen.Dmc2410C.d2410_get_latch_flag(CardNo));
        }

        public UInt16 reset_latch_flag(UInt16 CardNo, UInt16 axis)
        {
            return (UInt16)(FenroFen.Dmc2410C.d2410_reset_latch_flag(CardNo));
        }

        /// <summary>
        /// Compare queues are addressed per card. The driver receives CardNo, then queue, enable,
        /// axis and cmp_source in that order, with axis as the card-local number rather than the
        /// folded index.
        /// </summary>
        public UInt16 compare_set_config(UInt16 CardNo, UInt16 axis, UInt16 enable, UInt16 cmp_source, UInt16 queue)
        {
            return (UInt16)(FenroFen.Dmc2410C.d2410_compare_config_Extern(CardNo, queue, enable, axis, cmp_source));
        }

        /// <summary>
        /// axis is a value parameter handed to the driver by ref. Anything the driver writes into
        /// it stays inside this method, and the caller's axis is never updated; enable and
        /// cmp_source do reach the caller.
        /// </summary>
        public UInt16 compare_get_config(UInt16 CardNo, UInt16 axis, ref UInt16 enable, ref UInt16 cmp_source, UInt16 queue)
        {
            return (UInt16)(FenroFen.Dmc2410C.d2410_compare_get_config_Extern(CardNo, queue, ref enable, ref axis, ref cmp_source));
        }

        public UInt16 compare_clear_points(UInt16 CardNo, UInt16 axis, UInt16 queue)
        {
            // axis is not passed; the queue is cleared by CardNo and queue alone.
            return (UInt16)(FenroFen.Dmc2410C.d2410_compare_clear_points_Extern(CardNo, queue));
        }

        public UInt16 compare_add_point(UInt16 CardNo, UInt16 axis, int pos, UInt16 dir, UInt16 action, UInt32 actpara, UInt16 queue)
        {
            // axis is not passed; the point goes into the queue named by CardNo and queue.
            return (UInt16)(FenroFen.Dmc2410C.d2410_compare_add_point_Extern(CardNo, queue, pos, dir, action, actpara));
        }

        public UInt16 compare_get_current_point(UInt16 CardNo, UInt16 axis, ref int pos, UInt16 queue)
        {
            // The driver's result is the point itself and is stored into pos. The method returns 0
            // in every case, so it reports no error code.
            pos = FenroFen.Dmc2410C.d2410_compare_get_current_point_Extern(CardNo, queue);
            return 0;
        }

        public UInt16 compare_get_points_runned(UInt16 CardNo, UInt16 axis, ref int pointNum, UInt16 queue)
        {
            // As with the current point, the count is written to pointNum and the method returns 0
            // in every case.
            pointNum = FenroFen.Dmc2410C.d2410_compare_get_points_runned_Extern(CardNo, queue);
            return 0;
        }

        public UInt16 compare_get_points_remained(UInt16 CardNo, UInt16 axis, ref int pointNum, UInt16 queue)
        {
            pointNum = FenroFen.Dmc2410C.d2410_compare_get_points_remained_Extern(CardNo, queue);
            return 0;
        }

        public UInt16 compare_set_config_extern(UInt16 CardNo, UInt16 enable, UInt16 cmp_source)
        {
            return 0;
        }

        public UInt16 compare_get_config_extern(UInt16 CardNo, ref UInt16 enable, ref UInt16 cmp_source)
        {
            return 0;
        }

        public UInt16 compare_clear_points_extern(UInt16 CardNo)
        {
            return 0;
        }

        public UInt16 compare_add_point_extern(UInt16 CardNo, UInt16[] axis, int[] pos, UInt16[] dir, UInt16 action, UInt32 actpara)
        {
            return 0;
        }

        public UInt16 compare_get_current_point_extern(UInt16 CardNo, int[] pos)
        {
            return 0;
        }

        public UInt16 compare_get_points_runned_extern(UInt16 CardNo, ref int pointNum)
        {
            return 0;
        }

        public UInt16 compare_get_points_remained_extern(UInt16 CardNo, ref int pointNum)
        {
            return 0;
        }
        //----------- I/O 信号读写 -------------------
        public UInt16 read_inbit(UInt16 CardNo, UInt16 bitno)
        {
            // Digital I/O is addressed per card by bit number; CardNo goes to the driver unfolded.
            return (UInt16)(FenroFen.Dmc2410C.d2410_read_inbit(CardNo, bitno));
        }

        public UInt16 write_outbit(UInt16 CardNo, UInt16 bitno, UInt16 on_off)
        {
            return (UInt16)(FenroFen.Dmc2410C.d2410_write_outbit(CardNo, bitno, on_off));
        }

        public UInt16 read_outbit(UInt16 CardNo, UInt16 bitno)
        {
            return (UInt16)(FenroFen.Dmc2410C.d2410_read_outbit(CardNo, bitno));
        }

        public UInt32 read_inport(UInt16 CardNo, UInt16 portno)
        {
            // portno is not passed, so every port number reads the same value from the card.
            return (UInt32)FenroFen.Dmc2410C.d2410_read_inport(CardNo);
        }

        public UInt32 read_outport(UInt16 CardNo, UInt16 portno)
        {
            // portno is not passed here either; the same card-wide output value comes back for any
            // port number.
            return (UInt32)(FenroFen.Dmc2410C.d2410_read_outport(CardNo));
        }

        public UInt16 write_outport(UInt16 CardNo, UInt32 IoMask, UInt32 outport_val)
        {
            // IoMask is not passed, so outport_val is written to the card as a whole.
            return (UInt16)(FenroFen.Dmc2410C.d2410_write_outport(CardNo, outport_val));
        }

        public UInt16 IO_TurnOutDelay(UInt16 CardNo, UInt16 bitno, UInt32 DelayTime)
        {
            return 0;
        }

        public UInt16 SetIoCountMode(UInt16 CardNo, UInt16 bitno, UInt16 mode, UInt32 filter)
        {
            return 0;
        }

        public UInt16 GetIoCountMode(UInt16 CardNo, UInt16 bitno, ref UInt16 mode, ref UInt32 filter)
        {
            return 0;
        }

        public UInt16 SetIoCountValue(UInt16 CardNo, UInt16 bitno, UInt32 CountValue)
        {
            return 0;
        }

        public UInt16 GetIoCountValue(UInt16 CardNo, UInt16 bitno, ref UInt32 CountValue)
        {
            return 0;
        }
        //----------- 专用 I/O 配置部分函数 ---------------------
        public UInt16 set_inp_mode(UInt16 CardNo, UInt16 axis, UInt16 enable, UInt16 inp_logic)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)FenroFen.Dmc2410C.d2410_config_INP_PIN(axisNum, enable, inp_logic);
        }

        public UInt16 get_inp_mode(UInt16 CardNo, UInt16 axis, ref UInt16 enable, ref UInt16 inp_logic)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)FenroFen.Dmc2410C.d2410_get_config_INP_PIN(axisNum, ref enable, ref inp_logic);
        }

        public UInt16 set_erc_mode(UInt16 CardNo, UInt16 axis, UInt16 enable, UInt16 erc_logic, UInt16 erc_width, UInt16 erc_off_time)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)FenroFen.Dmc2410C.d2410_config_ERC_PIN(axisNum, enable, erc_logic, erc_width, erc_off_time);
        }

        public UInt16 get_erc_mode(UInt16 CardNo, UInt16 axis, ref UInt16 enable, ref UInt16 erc_logic, ref UInt16 erc_width, ref UInt16 erc_off_time)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)FenroFen.Dmc2410C.d2410_get_config_ERC_PIN(axisNum, ref enable, ref erc_logic, ref erc_width, ref erc_off_time);
        }

        public UInt16 set_alm_mode(UInt16 CardNo, UInt16 axis, UInt16 enable, UInt16 alm_logic, UInt16 alm_action)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            // enable, alm_logic and alm_action are forwarded with a fixed 0 placed between
            // alm_logic and alm_action.
            return (UInt16)(FenroFen.Dmc2410C.d2410_config_ALM_PIN_Extern(axisNum, enable, alm_logic, 0, alm_action));
        }

        /// <summary>
        /// enable is not written by this method and keeps the caller's value; only alm_logic and
        /// alm_action are read back.
        /// </summary>
        public UInt16 get_alm_mode(UInt16 CardNo, UInt16 axis, ref UInt16 enable, ref UInt16 alm_logic, ref UInt16 alm_action)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_get_config_ALM_PIN(axisNum, ref alm_logic, ref alm_action));
        }

        public UInt16 write_sevon_pin(UInt16 CardNo, UInt16 axis, UInt16 on_off)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_write_SEVON_PIN(axisNum, on_off));
        }

        public UInt16 read_rdy_pin(UInt16 CardNo, UInt16 axis)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_read_RDY_PIN(axisNum));
        }

        public UInt16 write_erc_pin(UInt16 CardNo, UInt16 axis, UInt16 sel)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_write_ERC_PIN(axisNum, sel));
        }
        //------------ 状态检测与运动停止 ---------------------
        public Double read_current_speed(UInt16 CardNo, UInt16 axis)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (double)(FenroFen.Dmc2410C.d2410_read_current_speed(axisNum));
        }

        public int get_position(UInt16 CardNo, UInt16 axis)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (int)(FenroFen.Dmc2410C.d2410_get_position(axisNum));
        }

        public UInt16 set_position(UInt16 CardNo, UInt16 axis, int current_position)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_set_position(axisNum, current_position));
        }

        public UInt16 check_done(UInt16 CardNo, UInt16 axis)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (UInt16)(FenroFen.Dmc2410C.d2410_check_done(axisNum));
        }

        public UInt16 check_done_multicoor(UInt16 CardNo, UInt16 crd)
        {
            return 0;
        }

        /// <summary>
        /// Builds the interface's status word from two driver readings. d2410_axis_io_status
        /// supplies the limit, emergency and home inputs, and d2410_get_rsts supplies the alarm and
        /// soft-limit bits. Each set source bit turns on one output bit: sts = 0x4800 and rsts =
        /// 0x0080 give 0x1 | 0x10 | 0x8 = 0x19.
        /// </summary>
        public UInt16 axis_io_status(UInt16 CardNo, UInt16 axis)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            // The I/O status is cast to UInt16, so only its low 16 bits are tested. The rsts
            // reading keeps 32 bits, though only bits below 0x2000 are checked.
            UInt16 sts = (UInt16)(FenroFen.Dmc2410C.d2410_axis_io_status(axisNum));

            UInt32 rsts = (UInt32)(FenroFen.Dmc2410C.d2410_get_rsts(axisNum));

            // Output bits not set by the tests below stay 0, so 0x20, 0x100 and every bit above
            // 0x200 are always clear.
            UInt16 status = 0;
            //正限位
            if ((sts & 0x0800U) != 0)
                status |= 0x1;
            //负限位
            if ((sts & 0x1000U) != 0)
                status |= 0x2;
            //急停
            if ((sts & 0x2000U) != 0)
                status |= 0x4;
            //伺服警报
            if ((rsts & 0x0080U) != 0)
                status |= 0x8;
            //原点开关平常也高，低电平时为 1
            if ((sts & 0x4000U) != 0)
                status |= 0x10;
            //正软限位
            if ((rsts & 0x0200U) != 0)
                status |= 0x200;
            //负软限位
            if ((rsts & 0x0800U) != 0)
                status |= 0x40;
            // rsts bit 0x1000 maps to output bit 0x80. Combined with the soft-limit tests, rsts =
            // 0x0A00 gives 0x200 | 0x40 = 0x240.
            if ((rsts & 0x1000U) != 0)
                status |= 0x80;

            //0000000010000000&,0x80U;	// 伺服警报
            //00000000000000ZZ&,0x0200U = 0000001000000000;	// 正软限位
            //00000000000000ZZ&,0x0800U = 0000100000000000;	// 负软限位

            return status;
        }

        /// <summary>
        /// stop_mode 0 decelerates with dec through d2410_decel_stop; any other value calls
        /// d2410_imd_stop, and dec is not used.
        /// </summary>
        public UInt16 stop(UInt16 CardNo, UInt16 axis, UInt16 stop_mode, double dec)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            if (stop_mode == 0)
                return (UInt16)(FenroFen.Dmc2410C.d2410_decel_stop(axisNum, dec));
            else
                return (UInt16)(FenroFen.Dmc2410C.d2410_imd_stop(axisNum));
        }

        public UInt16 stop_multicoor(UInt16 CardNo, UInt16 crd, UInt16 stop_mode)
        {
            return 0;
        }
        /// <summary>
        /// d2410_emg_stop takes no arguments, so CardNo does not select a card here.
        /// </summary>
        public UInt16 emg_stop(UInt16 CardNo)
        {
            return (UInt16)(FenroFen.Dmc2410C.d2410_emg_stop());
        }
        // ------------ 以太网功能部分 -------------
        public UInt16 LinkState(UInt16 CardNo, ref UInt16 State)
        {
            return 0;
        }

        /// <summary>
        /// CardID is handed to the driver as received; this method neither sizes nor checks the
        /// array.
        /// </summary>
        public UInt16 get_CardIdList(UInt16[] CardID)
        {
            return (UInt16)(FenroFen.Dmc2410C.d2410_get_CardIdList(CardID));
        }

        public int get_address_time(UInt16 CardNo, UInt16 axis)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (FenroFen.Dmc2410C.d2410_get_address_time(axisNum));
        }

        public int get_address_position(UInt16 CardNo, UInt16 axis)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (FenroFen.Dmc2410C.d2410_get_address_position(axisNum));
        }

        public int get_address_speed(UInt16 CardNo, UInt16 axis)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (FenroFen.Dmc2410C.d2410_get_address_speed(axisNum));
        }

        public UInt32 set_st_profile(UInt16 CardNo, UInt16 axis, Double Min_Vel, Double Max_Vel, Double Tacc, Double Tdec, int Tsacc, int Tsdec, double stop_vel)
        {
            // The divisor is 1000.0 so the division is done in double; with an integer 1000, a
            // Tsacc of 5 would become 0 rather than 0.005.
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            // Tsacc and Tsdec come in milliseconds and go on in seconds: 50 becomes 0.05.
            return (FenroFen.Dmc2410C.d2410_set_st_profile_Extern(axisNum, Min_Vel, Max_Vel, Tacc, Tdec, Tsacc / 1000.0, Tsdec / 1000.0, stop_vel));
        }

        /// <summary>
        /// Returns the driver's result as UInt32 with no narrowing to UInt16, as set_st_profile and
        /// s_pmove also do.
        /// </summary>
        public UInt32 s_vmove(UInt16 CardNo, UInt16 axis, UInt16 dir)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (FenroFen.Dmc2410C.d2410_s_vmove(axisNum, dir));
        }

        public UInt32 s_pmove(UInt16 CardNo, UInt16 axis, int Dist, UInt16 posi_mode)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (FenroFen.Dmc2410C.d2410_ex_s_pmove(axisNum, Dist, posi_mode));
        }

        public int read_sevon_pin(UInt16 CardNo, UInt16 axis)
        {
            // The global axis index goes to the driver, and the same holds for the CMP pin calls
            // below. For card 1 axis 0 the driver sees 4, as in per-axis calls elsewhere.
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (FenroFen.Dmc2410C.d2410_read_SEVON_PIN(axisNum));
        }

        public int read_cmp_pin(UInt16 CardNo, UInt16 axis)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (FenroFen.Dmc2410C.d2410_read_CMP_PIN(axisNum));
        }

        public UInt32 write_cmp_pin(UInt16 CardNo, UInt16 axis, UInt16 on_off)
        {
            UInt16 axisNum = (UInt16)(CardNo * m_axisNum + axis);
            return (FenroFen.Dmc2410C.d2410_write_CMP_PIN(axisNum, on_off));
        }

        public Int16 set_pid(UInt16 CardNo, UInt16 axis, double Kp, double Ki, double Kd, double Kvff, double Isat, double CoSat, double CutOffFre)
        {
            return 0;
        }

        public Int16 get_pid(UInt16 CardNo, UInt16 axis, ref double Kp, ref double Ki, ref double Kd, ref double Kvff, ref double Isat, ref double CoSat, ref double CutOffFre)
        {
            return 0;
        }

        public Int16 set_pos_error(UInt16 CardNo, UInt16 axis, int MaxPosError)
        {
            return 0;
        }

        public Int16 get_pos_error(UInt16 CardNo, UInt16 axis, ref int MaxPosError)
        {
            return 0;
        }

        public Int16 set_count_source(UInt16 CardNo, UInt16 axis, UInt16 CountSource)
        {
            return 0;
        }

        public Int16 get_count_source(UInt16 CardNo, UInt16 axis, ref UInt16 CountSource)
        {
            return 0;
        }

        public Int16 set_crd(UInt16 CardNo, UInt16 crd, UInt16 AxisNum, UInt16[] AxisList)
        {
            return 0;
        }

        public Int16 get_crd(UInt16 CardNo, UInt16 crd, UInt16 AxisNum, UInt16[] AxisList)
        {
            return 0;
        }

        public Int16 arc_move_center(UInt16 CardNo, UInt16 crd, UInt16 AxisNum, UInt16[] AxisList, int[] Target_Pos, int[] Cen_Pos, UInt16 Arc_Dir, UInt16 posi_mode)
        {
            return 0;
        }

        public Int16 arc_move_radius(UInt16 CardNo, UInt16 crd, UInt16 AxisNum, UInt16[] AxisList, int[] Target_Pos, int Arc_Radius, UInt16 Arc_Dir, UInt16 posi_mode)
        {
            return 0;
        }

        public Int16 arc_move_3points(UInt16 CardNo, UInt16 crd, UInt16 AxisNum, UInt16[] AxisList, int[] Target_Pos, int[] Mid_Pos, UInt16 posi_mode)
        {
            return 0;
        }

        public Int16 helix_move_center(UInt16 CardNo, UInt16 crd, UInt16 AxisNum, UInt16[] AxisList, int[] Target_Pos, int[] Cen_Pos, UInt16 Arc_Dir, int Lead, UInt16 posi_mode)
        {
            return 0;
        }

        public Int16 helix_move_radius(UInt16 CardNo, UInt16 crd, UInt16 AxisNum, UInt16[] AxisList, int[] Target_Pos, int Arc_Radius, UInt16 Arc_Dir, int Lead, UInt16 posi_mode)
        {
            return 0;
        }

        public Int16 helix_move_3points(UInt16 CardNo, UInt16 crd, UInt16 AxisNum, UInt16[] AxisList, int[] Target_Pos, int[] Mid_Pos, int Lead, UInt16 posi_mode)
        {
            return 0;
        }

        public Int16 set_move_curve(UInt16 CardNo, UInt16 axis, UInt16 CurveType, double EvenTime)
        {
            return 0;
        }

        public Int16 get_move_curve(UInt16 CardNo, UInt16 axis, ref UInt16 CurveType, ref double EvenTime)
        {
            return 0;
        }

        public Int16 set_arc_limit(UInt16 CardNo, UInt16 Crd, UInt16 Enable, double MaxCenAcc, double MaxArcError)
        {
            return 0;
        }

        public Int16 get_arc_limit(UInt16 CardNo, UInt16 Crd, ref UInt16 Enable, ref double MaxCenAcc, ref double MaxArcError)
        {
            return 0;
        }

        public Int16 conti_open_list(UInt16 CardNo, UInt16 Crd, UInt16 AxisNum, UInt16[] AxisList)
        {
            return 0;
        }

        public Int16 conti_close_list(UInt16 CardNo, UInt16 Crd)
        {
            return 0;
        }

        public Int16 conti_reset_list(UInt16 CardNo, UInt16 Crd)
        {
            return 0;
        }

        public Int16 conti_stop_list(UInt16 CardNo, UInt16 Crd, UInt16 stop_mode)
        {
            return 0;
        }

        public Int16 conti_pause_list(UInt16 CardNo, UInt16 Crd)
        {
            return 0;
        }

        public Int16 conti_start_list(UInt16 CardNo, UInt16 Crd)
        {
            return 0;
        }

        public int conti_remain_space(UInt16 CardNo, UInt16 Crd)
        {
            return 0;
        }

        public int conti_read_current_mark(UInt16 CardNo, UInt16 Crd)
        {
            return 0;
        }

        public Int16 conti_line(UInt16 CardNo, UInt16 Crd, UInt16 AxisNum, UInt16[] AxisList, int[] pPosList, UInt16 posi_mode)
        {
            return 0;
        }

        public Int16 conti_arc_move_center(UInt16 CardNo, UInt16 Crd, UInt16 AxisNum, UInt16[] AxisList, int[] Target_Pos, int[] Cen_Pos, UInt16 Arc_Dir, UInt16 posi_mode)
        {
            return 0;
        }

        public Int16 conti_arc_move_radius(UInt16 CardNo, UInt16 Crd, UInt16 AxisNum, UInt16[] AxisList, int[] Target_Pos, int Arc_Radius, UInt16 Arc_Dir, UInt16 posi_mode)
        {
            return 0;
        }

        public Int16 conti_arc_move_3points(UInt16 CardNo, UInt16 Crd, UInt16 AxisNum, UInt16[] AxisList, int[] Target_Pos, int[] Mid_Pos, UInt16 posi_mode)
        {
            return 0;
        }

        public Int16 conti_helix_move_center(UInt16 CardNo, UInt16 Crd, UInt16 AxisNum, UInt16[] AxisList, int[] Target_Pos, int[] Cen_Pos, UInt16 Arc_Dir, int Lead, UInt16 posi_mode)
        {
            return 0;
        }

        public Int16 conti_helix_move_radius(UInt16 CardNo, UInt16 Crd, UInt16 AxisNum, UInt16[] AxisList, int[] Target_Pos, int Arc_Radius, UInt16 Arc_Dir, int Lead, UInt16 posi_mode)
        {
            return 0;
        }

        public Int16 conti_helix_move_3points(UInt16 CardNo, UInt16 Crd, UInt16 AxisNum, UInt16[] AxisList, int[] Target_Pos, int[] Mid_Pos, int Lead, UInt16 posi_mode)
        {
            return 0;
        }

        public Int16 conti_reverse_outbit(UInt16 CardNo, UInt16 Crd, UInt16 bitno, double ms_time)
        {
            return 0;
        }

        public Int16 conti_delay_outbit(UInt16 CardNo, UInt16 Crd, UInt16 bitno, UInt16 on_off, double ms_time)
        {
            return 0;
        }

        public Int16 conti_delay(UInt16 CardNo, UInt16 Crd, double ms_time)
        {
            return 0;
        }

        public Int16 conti_change_speed_ratio(UInt16 CardNo, UInt16 Crd, double percent)
        {
            return 0;
        }

        public Int16 conti_set_lookahead_mode(UInt16 CardNo, UInt16 Crd, UInt16 enable, int LookaheadSegments, double PathError, double LookAheadAcc)
        {
            return 0;
        }

        public Int16 conti_get_lookahead_mode(UInt16 CardNo, UInt16 Crd, ref UInt16 enable, ref int LookaheadSegments, ref double PathError, ref double LookAheadAcc)
        {
            return 0;
        }

        public Int16 conti_set_profile(UInt16 CardNo, UInt16 Crd, double Min_Vel, double Max_vel, double Tacc, double Tdec, double Stop_Vel)
        {
            return 0;
        }

        public Int16 conti_set_profile_unit(UInt16 CardNo, UInt16 Crd, double Min_Vel, double Max_vel, double Tacc, double Tdec, double Stop_Vel)
        {
            return 0;
        }

        public Int16 conti_line_unit(UInt16 CardNo, UInt16 Crd, UInt16 AxisNum, UInt16[] AxisList, double[] Target_Pos, UInt16 posi_mode, int mark)
        {
            return 0;
        }

        public Int16 conti_arc_move_center_unit(UInt16 CardNo, UInt16 Crd, UInt16 AxisNum, UInt16[] AxisList, double[] Target_Pos, double[] Cen_Pos, UInt16 Arc_Dir, int Circle, UInt16 posi_mode, int mark)
        {
            return 0;
        }

        public Int16 conti_arc_move_radius_unit(UInt16 CardNo, UInt16 Crd, UInt16 AxisNum, UInt16[] AxisList, double[] Target_Pos, double Arc_Radius, UInt16 Arc_Dir, int Circle, UInt16 posi_mode, int mark)
        {
            return 0;
        }

        public Int16 conti_arc_move_3points_unit(UInt16 CardNo, UInt16 Crd, UInt16 AxisNum, UInt16[] AxisList, double[] Target_Pos, double[] Mid_Pos, int Circle, UInt16 posi_mode, int mark)
        {
            return 0;
        }

        public Int16 conti_get_run_state(UInt16 CardNo, UInt16 Crd)
        {
            return 0;
        }

        public Int16 set_can_state(UInt16 CardNo, UInt16 NodeNum, UInt16 state, UInt16 baud)
        {
            return 0;
        }

        public Int16 get_can_state(UInt16 CardNo, ref UInt16 NodeNum, ref UInt16 state)
        {
            return 0;
        }

        public Int16 get_can_errcode(UInt16 CardNo, ref UInt16 Errcode)
        {
            return 0;
        }

        public Int16 write_can_outbit(UInt16 CardNo, UInt16 Node, UInt16 bitno, UInt16 on_off)
        {
            return 0;
        }

        public Int16 read_can_outbit(UInt16 CardNo, UInt16 Node, UInt16 bitno)
        {
            return 0;
        }

        public Int16 read_can_inbit(UInt16 CardNo, UInt16 Node, UInt16 bitno)
        {
            return 0;
        }

        public Int16 write_can_outport(UInt16 CardNo, UInt16 Node, UInt32 outport_val)
        {
            return 0;
        }

        public UInt32 read_can_outport(UInt16 CardNo, UInt16 Node)
        {
            return 0;
        }

        public UInt32 read_can_inport(UInt16 CardNo, UInt16 Node)
        {
            return 0;
        }

        public Int16 set_pwm_enable(UInt16 CardNo, UInt16 enable)
        {
            return 0;
        }

        public Int16 get_pwm_enable(UInt16 CardNo, ref UInt16 enable)
        {
            return 0;
        }

        public Int16 conti_set_pwm_output(UInt16 CardNo, UInt16 Crd, UInt16 pwm_no, double fDuty, double fFre)
        {
            return 0;
        }

        public Int16 set_pwm_output(UInt16 CardNo, UInt16 pwm_no, Double fDuty, Double fFre)
        {
            return 0;
        }

        public Int16 get_pwm_output(UInt16 CardNo, UInt16 pwm_no, ref Double fDuty, ref Double fFre)
        {
            return 0;
        }

        public Int16 conti_delay_outbit_to_start(UInt16 CardNo, UInt16 Crd, UInt16 bitno, UInt16 on_off, double delay_value, UInt16 delay_mode, double ReverseTime)
        {
            return 0;
        }

        public Int16 conti_delay_outbit_to_stop(UInt16 CardNo, UInt16 Crd, UInt16 bitno, UInt16 on_off, double delay_time, double ReverseTime)
        {
            return 0;
        }

        public Int16 conti_ahead_outbit_to_stop(UInt16 CardNo, UInt16 Crd, UInt16 bitno, UInt16 on_off, double ahead_value, UInt16 ahead_mode, double ReverseTime)
        {
            return 0;
        }

        public Int16 conti_delay(UInt16 CardNo, UInt16 Crd, double delay_time, int mark)
        {
            return 0;
        }

        public Int16 conti_wait_input(UInt16 CardNo, UInt16 Crd, UInt16 bitno, UInt16 on_off, double TimeOut, long mark)
        {
            return 0;
        }

        public Int16 conti_accurate_outbit_unit(UInt16 CardNo, UInt16 Crd, UInt16 cmp_no, UInt16 on_off, UInt16 map_axis, double abs_pos, UInt16 pos_source, double ReverseTime)
        {
            return 0;
        }

        public Int16 conti_write_outbit(UInt16 CardNo, UInt16 Crd, UInt16 bitno, UInt16 on_off, double ReverseTime)
        {
            return 0;
        }

        public Int16 set_backlash(UInt16 CardNo, UInt16 axis, int backlash)
        {
            return 0;
        }

        public Int16 get_backlash(UInt16 CardNo, UInt16 axis, ref int backlash)
        {
            return 0;
        }

        public Int16 set_backlashTime(UInt16 CardNo, UInt16 axis, double BacklashTime)
        {
            return 0;
        }

        public Int16 get_backlashTime(UInt16 CardNo, UInt16 axis, ref double BacklashTime)
        {
            return 0;
        }

        public Int16 set_latch_stop_time(UInt16 CardNo, UInt16 axis, int time)
        {
            return 0;
        }

        public Int16 get_latch_stop_time(UInt16 CardNo, UInt16 axis, ref int time)
        {
            return 0;
        }

        public Int16 get_latch_flag_extern(UInt16 CardNo, UInt16 axis)
        {
            return 0;
        }

        public int get_latch_value_extern(UInt16 CardNo, UInt16 axis, UInt16 index)
        {
            return 0;
        }

        public Int16 SetLtcOutMode(UInt16 CardNo, UInt16 axis, UInt16 enable, UInt16 bitno)
        {
            return 0;
        }

        public Int16 GetLtcOutMode(UInt16 CardNo, UInt16 axis, ref UInt16 enable, ref UInt16 bitno)
        {
            return 0;
        }

        public Int16 set_move_vector_curve(UInt16 CardNo, UInt16 crd, UInt16 CurveType, double EvenTime)
        {
            return 0;
        }

        public Int16 get_move_vector_curve(UInt16 CardNo, UInt16 crd, ref UInt16 CurveType, ref double EvenTime)
        {
            return 0;
        }

        public Int16 conti_set_lookahead_Acc(UInt16 CardNo, UInt16 Crd, UInt32 LookaheadAcc)
        {
            return 0;
        }

        public Int16 conti_get_lookahead_Acc(UInt16 CardNo, UInt16 Crd, ref UInt32 LookaheadAcc)
        {
            return 0;
        }

        public Int16 set_equiv(UInt16 CardNo, UInt16 axis, Double equiv)
        {
            return 0;
        }

        public Int16 get_equiv(UInt16 CardNo, UInt16 axis, ref double equiv)
        {
            return 0;
        }

        public Int16 set_vector_profile_unit(UInt16 CardNo, UInt16 Crd, double Min_Vel, double Max_Vel, double Tacc, double Tdec, double Stop_Vel)
        {
            return 0;
        }

        public Int16 get_vector_profile_unit(UInt16 CardNo, UInt16 Crd, ref double Min_Vel, ref double Max_Vel, ref double Tacc, ref double Tdec, ref double Stop_Vel)
        {
            return 0;
        }

        public Int16 set_vector_s_profile(UInt16 CardNo, UInt16 Crd, UInt16 s_mode, double s_para)
        {
            return 0;
        }

        public Int16 get_vector_s_profile(UInt16 CardNo, UInt16 Crd, UInt16 s_mode, ref double s_para)
        {
            return 0;
        }

        public Int16 line_unit(UInt16 CardNo, UInt16 Crd, UInt16 AxisNum, UInt16[] AxisList, double[] Target_Pos, UInt16 posi_mode)
        {
            return 0;
        }

        public Int16 arc_move_center_unit(UInt16 CardNo, UInt16 Crd, UInt16 AxisNum, UInt16[] AxisList, double[] Target_Pos, double[] Cen_Pos, UInt16 Arc_Dir, int Circle, UInt16 posi_mode)
        {
            return 0;
        }

        public Int16 arc_move_radius_unit(UInt16 CardNo, UInt16 Crd, UInt16 AxisNum, UInt16[] AxisList, double[] Target_Pos, double Arc_Radius, UInt16 Arc_Dir, int Circle, UInt16 posi_mode)
        {
            return 0;
        }

        public Int16 arc_move_3points_unit(UInt16 CardNo, UInt16 Crd, UInt16 AxisNum, UInt16[] AxisList, double[] Target_Pos, double[] Mid_Pos, int Circle, UInt16 posi_mode)
        {
            return 0;
        }

        public Int16 read_current_speed_unit(UInt16 CardNo, UInt16 Axis, ref double current_speed)
        {
            return 0;
        }

        public Int16 set_gear_follow_profile(UInt16 CardNo, UInt16 axis, UInt16 enable, UInt16 master_axis, double ratio)
        {
            return 0;
        }

        public Int16 get_gear_follow_profile(UInt16 CardNo, UInt16 axis, ref UInt16 enable, ref UInt16 master_axis, ref double ratio)
        {
            return 0;
        }

        public Int16 download_firmware(UInt16 CardNo, string FileName)
        {
            return 0;
        }

        public Int16 set_da_enable(UInt16 CardNo, UInt16 enable)
        {
            return 0;
        }

        public Int16 get_da_enable(UInt16 CardNo, ref UInt16 enable)
        {
            return 0;
        }

        public Int16 set_da_output(UInt16 CardNo, UInt16 channel, Double Vout)
        {
            return 0;
        }

        public Int16 get_da_output(UInt16 CardNo, UInt16 channel, ref Double Vout)
        {
            return 0;
        }

        public Int16 conti_set_s_profile(UInt16 CardNo, UInt16 Crd, UInt16 s_mode, double s_para)
        {
            return 0;
        }

        public Int16 conti_set_blend(UInt16 CardNo, UInt16 Crd, UInt16 enable)
        {
            return 0;
        }
    }
}
