/*
 * Maps the motion-card interface onto the d5480_ functions of the Dmc5480 class, for a card with
 * four axes. Per-axis methods turn the caller's (CardNo, axis) pair into one flat axis number,
 * CardNo * m_axisNum + axis, and pass only that number to the card. Card-wide settings such as
 * emergency stop, latch mode, compare and digital I/O pass CardNo instead. Most methods return the
 * card function's result cast to the interface's return type. A few return a count or reading
 * instead, and some always return 0. Parameters with no counterpart in the card call are dropped,
 * and ref outputs the card does not fill keep the caller's values. The only shared state is the
 * axes-per-card constant and a global counter raised on board initialisation.
 */
using System;
using System.Runtime.InteropServices;

namespace FenroFen
{
    /// <summary>
    /// Exposed to COM under the fixed Guid with no generated class interface, so COM clients reach
    /// it through its implemented interface IDMCCard&lt;T&gt;. Apart from m_axisNum, instances hold
    /// no state.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("EF365749-262D-448a-99E2-8DDEDDA9F271")]
    public class DMC5480Card<T> : IDMCCard<T>
    {
        #region 工具变量
        /// <summary>
        /// Axes per card, used by every per-axis method to build the flat axis number CardNo *
        /// m_axisNum + axis. It is set only here and never reassigned in this class. Changing it
        /// renumbers the axes of every card except card 0, whose axes stay 0 to 3 because 0 *
        /// m_axisNum adds nothing.
        /// </summary>
        private ushort m_axisNum = 4;
        #endregion
        
        #region 构造/析构函数
        public DMC5480Card()
        {

        }
        #endregion

        /// <summary>
        /// Initialises the boards and returns the card function's result cast to ushort.
        /// </summary>
        public ushort board_init()
        {
            // The global m_inInit counter is raised before the card call, so it goes up on every
            // call, including calls where the card then reports an error.
            GlobalVariables.m_inInit++;
            return (ushort)(Dmc5480.d5480_board_init());
        }

        /// <summary>
        /// The card function's result is discarded, so this method reports 0 whatever the close
        /// call returns.
        /// </summary>
        public ushort board_close()
        {
            Dmc5480.d5480_board_close();
            return 0;
        }

        public ushort board_reset()
        {
            return 0;
        }

        public ushort get_CardInfList(ref ushort CardNo, uint[] CardTypeList, ushort[] CardIdList)
        {
            return 0;
        }

        /// <summary>
        /// The version comes back only through CardVersion; the method's own result is always 0.
        /// </summary>
        public ushort get_card_version(ushort CardNo, ref uint CardVersion)
        {
            CardVersion = Dmc5480.d5480_get_card_version(CardNo);
            return 0;
        }

        /// <summary>
        /// The firmware IDs come back through the ref arguments and the card function's status
        /// becomes the return value.
        /// </summary>
        public ushort get_card_soft_version(ushort CardNo, ref uint FirmID, ref uint SubFirmID)
        {
            // The card writes the first ID into a ushort, so a ushort local takes it before it is
            // widened into the uint FirmID.
            ushort hardID = 0;
            ushort ret = (ushort)Dmc5480.d5480_get_card_soft_version(CardNo, ref hardID, ref SubFirmID);
            // Widening ushort to uint keeps every value, so the largest ID, 65535, reaches FirmID
            // unchanged. SubFirmID is passed straight to the card.
            FirmID = hardID;
            return ret;
        }

        /// <summary>
        /// The library version does not depend on a card, so no CardNo is taken. The value comes
        /// back through LibVer and the method returns 0.
        /// </summary>
        public ushort get_card_lib_version(ref uint LibVer)
        {
            LibVer = Dmc5480.d5480_get_lib_version();
            return 0;
        }

        /// <summary>
        /// Unlike most methods here, the return value is the axis count itself rather than a
        /// status. If the card reports 4 axes, TotalAxis is 4 and the method also returns 4. A
        /// caller that treats any nonzero result as an error code would misread a normal count.
        /// </summary>
        public ushort get_total_axes(ushort CardNo, ref uint TotalAxis)
        {
            TotalAxis = Dmc5480.d5480_get_total_axes(CardNo);
            return (ushort)TotalAxis;
        }

        public ushort set_AxisIoMap(ushort CardNo, ushort Axis, ushort IoType, ushort MapIoType, ushort MapIoIndex, double Filter)
        {
            return 0;
        }

        public ushort get_AxisIoMap(ushort CardNo, ushort Axis, ushort IoType, ref ushort MapIoType, ref ushort MapIoIndex, ref double Filter)
        {
            return 0;
        }

        public ushort download_configfile(ushort CardNo, string FileName)
        {
            return 0;
        }

        /// <summary>
        /// Soft limits are set per axis, so the card-relative axis is first turned into the flat
        /// axis number.
        /// </summary>
        public ushort set_softlimit(ushort CardNo, ushort axis, ushort enable, ushort source_sel, ushort SL_action, int N_limit, int P_limit)
        {
            // Example: CardNo 1, axis 2 gives 1 * 4 + 2 = 6, and card 0 axis 3 gives 3. The sum is
            // computed as int and then cast, so it wraps modulo 65536 only beyond card 16383. An
            // axis of 4 or more spills into the next card's range: card 0 axis 5 gives 5, the same
            // as card 1 axis 1.
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // enable, source_sel, SL_action, N_limit and P_limit are forwarded unchanged and in
            // that order.
            return (ushort)Dmc5480.d5480_config_softlimit(axis_num, enable, source_sel, SL_action, N_limit, P_limit);
        }

        public ushort get_softlimit(ushort CardNo, ushort axis, ref ushort enable, ref ushort source_sel, ref ushort SL_action, ref int N_limit, ref int P_limit)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);

            return (ushort)Dmc5480.d5480_get_config_softlimit(axis_num, ref enable, ref source_sel, ref SL_action, ref N_limit, ref P_limit);
        }

        /// <summary>
        /// Only el_logic and el_mode reach the card; enable is accepted for the interface but not
        /// passed on.
        /// </summary>
        public ushort set_el_mode(ushort CardNo, ushort axis, ushort enable, ushort el_logic, ushort el_mode)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_config_EL_PIN(axis_num, el_logic, el_mode);
        }

        /// <summary>
        /// enable is not read back from the card and keeps the value the caller supplied.
        /// </summary>
        public ushort get_el_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort el_logic, ref ushort el_mode)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_get_config_EL_PIN(axis_num, ref el_logic, ref el_mode);
        }

        /// <summary>
        /// The emergency-stop input is configured per card, so CardNo goes to the card and axis
        /// plays no part.
        /// </summary>
        public ushort set_emg_mode(ushort CardNo, ushort axis, ushort enable, ushort emg_logic)
        {
            return (ushort)Dmc5480.d5480_config_EMG_PIN(CardNo, enable, emg_logic);
        }

        public ushort get_emg_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort emg_logic)
        {
            return (ushort)Dmc5480.d5480_get_config_EMG_PIN(CardNo, ref enable, ref emg_logic);
        }

        public ushort set_dstp_mode(ushort CardNo, ushort axis, ushort enable, ushort logic, uint time)
        {
            return 0;
        }

        public ushort get_dstp_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort logic, ref uint time)
        {
            return 0;
        }

        /// <summary>
        /// Min_Vel, Max_Vel, Tacc and Tdec go to the card for the flat axis; stop_vel has no
        /// counterpart in the card call.
        /// </summary>
        public ushort set_profile(ushort CardNo, ushort axis, double Min_Vel, double Max_Vel, double Tacc, double Tdec, double stop_vel)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);

            return (ushort)Dmc5480.d5480_set_profile(axis_num, Min_Vel, Max_Vel, Tacc, Tdec);
        }

        /// <summary>
        /// Only four values come back from the card, so stop_vel keeps the caller's value.
        /// </summary>
        public ushort get_profile(ushort CardNo, ushort axis, ref double Min_Vel, ref double Max_Vel, ref double Tacc, ref double Tdec, ref double stop_vel)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_get_profile(axis_num, ref Min_Vel, ref Max_Vel, ref Tacc, ref Tdec);
        }

        /// <summary>
        /// s_mode is not passed; only s_para is set for the flat axis.
        /// </summary>
        public ushort set_s_profile(ushort CardNo, ushort axis, ushort s_mode, double s_para)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_set_s_profile(axis_num, s_para);
        }

        /// <summary>
        /// s_mode is not used when reading back; only s_para is filled in.
        /// </summary>
        public ushort get_s_profile(ushort CardNo, ushort axis, ushort s_mode, ref double s_para)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_get_s_profile(axis_num, ref s_para);
        }

        /// <summary>
        /// The vector profile is set for the whole card by CardNo. Crd, Min_Vel and Stop_Vel are
        /// not passed, and the card receives s_para, Max_Vel, Tacc and Tdec in that order.
        /// </summary>
        public ushort set_vector_profile_multicoor(ushort CardNo, ushort Crd, double s_para, double Min_Vel, double Max_Vel, double Tacc, double Tdec, double Stop_Vel)
        {
            return (ushort)Dmc5480.d5480_set_vector_profile(CardNo, s_para, Max_Vel, Tacc, Tdec);
        }

        /// <summary>
        /// Only s_para, Max_Vel, Tacc and Tdec are filled in; Min_Vel and Stop_Vel keep the
        /// caller's values.
        /// </summary>
        public ushort get_vector_profile_multicoor(ushort CardNo, ushort Crd, ref double s_para, ref double Min_Vel, ref double Max_Vel, ref double Tacc, ref double Tdec, ref double Stop_Vel)
        {
            return (ushort)Dmc5480.d5480_get_vector_profile(CardNo, ref s_para, ref Max_Vel, ref Tacc, ref Tdec);
        }

        /// <summary>
        /// outmode is sent to the card unchanged for the flat axis.
        /// </summary>
        public ushort set_pulse_outmode(ushort CardNo, ushort axis, ushort outmode)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_set_pulse_outmode(axis_num, outmode);
        }

        public ushort get_pulse_outmode(ushort CardNo, ushort axis, ref ushort outmode)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_get_pulse_outmode(axis_num, ref outmode);
        }

        /// <summary>
        /// Dist and posi_mode are forwarded as given; this method does no range check on either.
        /// </summary>
        public ushort pmove(ushort CardNo, ushort axis, int Dist, ushort posi_mode)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_pmove(axis_num, Dist, posi_mode);
        }

        /// <summary>
        /// dir and vel go straight to the card for the flat axis, with no sign change or clamping
        /// here.
        /// </summary>
        public ushort vmove(ushort CardNo, ushort axis, ushort dir, double vel)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_vmove(axis_num, dir, vel);
        }

        public ushort PvtTable(ushort CardNo, ushort iaxis, uint count, double[] pTime, int[] pPos, double[] pVel)
        {
            return 0;
        }

        public ushort PvtTablePercent(ushort CardNo, ushort iaxis, uint count, double[] pTime, int[] pPos, double[] pPercent)
        {
            return 0;
        }

        public ushort PvtTableComplete(ushort CardNo, ushort iaxis, uint count, double[] pTime, int[] pPos, double velBegin, double velEnd)
        {
            return 0;
        }

        public ushort PttTable(ushort CardNo, ushort iaxis, uint count, double[] pTime, int[] pPos)
        {
            return 0;
        }

        public ushort PvtMove(ushort CardNo, ushort AxisNum, ushort[] AxisList)
        {
            return 0;
        }

        public ushort PtsTable(ushort CardNo, ushort iaxis, uint count, double[] pTime, int[] pPos, double[] pPercent)
        {
            return 0;
        }

        public ushort PvtsTable(ushort CardNo, ushort iaxis, uint count, double[] pTime, int[] pPos, double velBegin, double velEnd)
        {
            return 0;
        }

        /// <summary>
        /// posi_mode is not forwarded; the card receives only the flat axis number and dist.
        /// </summary>
        public ushort reset_target_position(ushort CardNo, ushort axis, int dist, ushort posi_mode)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_reset_target_position(axis_num, dist);
        }

        /// <summary>
        /// Taccdec is not forwarded; only the new speed Curr_Vel is sent.
        /// </summary>
        public ushort change_speed(ushort CardNo, ushort axis, double Curr_Vel, double Taccdec)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_change_speed(axis_num, Curr_Vel);
        }

        /// <summary>
        /// Chooses a card line call by axisNum and passes the DistList entries in order, with
        /// posi_mode unchanged. Entries of axisList are passed as given, without the CardNo *
        /// m_axisNum offset that the per-axis methods add. crd is not used.
        /// </summary>
        public ushort line_multicoor(ushort CardNo, ushort crd, ushort axisNum, ushort[] axisList, int[] DistList, ushort posi_mode)
        {
            switch (axisNum)
            {
                // Two axes: axisList[0] pairs with DistList[0] and axisList[1] with DistList[1].
                // Both arrays need at least two entries, or an IndexOutOfRangeException is thrown.
                case 2:
                    return (ushort)Dmc5480.d5480_line2(axisList[0], DistList[0], axisList[1], DistList[1], posi_mode);
                case 3:
                    // Three axes: the first three entries are copied into a new array of exactly
                    // three. A longer list such as {0, 1, 2, 3} is therefore passed as {0, 1, 2}.
                    // DistList also needs at least three entries.
                    ushort[] axes = new ushort[axisNum];
                    for (int j = 0; j < axisNum; j++)
                    {
                        axes[j] = axisList[j];
                    }
                    return (ushort)Dmc5480.d5480_line3(axes, DistList[0], DistList[1], DistList[2], posi_mode);
                // Four axes: the card call takes CardNo and four distances, so axisList is not
                // read in this case.
                case 4:
                    return (ushort)Dmc5480.d5480_line4(CardNo, DistList[0], DistList[1], DistList[2], DistList[3], posi_mode);
                // Any other count, including 0, 1 or more than 4, returns 2 without calling the
                // card.
                default:
                    return (ushort)2;
            }
        }

        /// <summary>
        /// The arrays are passed as given, without the per-card axis offset; CardNo and crd are not
        /// used.
        /// </summary>
        public ushort arc_move_multicoor(ushort CardNo, ushort crd, ushort[] AxisList, int[] Target_Pos, int[] Cen_Pos, ushort Arc_Dir, ushort posi_mode)
        {
            // posi_mode 0 selects d5480_rel_arc_move and any other value selects d5480_arc_move.
            if (posi_mode == 0)
            {
                return (ushort)Dmc5480.d5480_rel_arc_move(AxisList, Target_Pos, Cen_Pos, Arc_Dir);
            }
            else
            {
                return (ushort)Dmc5480.d5480_arc_move(AxisList, Target_Pos, Cen_Pos, Arc_Dir);
            }
        }

        public ushort set_home_pin_logic(ushort CardNo, ushort axis, ushort org_logic, double filter)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // filter is cast to ushort, which drops any fraction: 2.7 becomes 2 and 0.5 becomes 0.
            return (ushort)Dmc5480.d5480_config_HOME_PIN_logic(axis_num, org_logic, (ushort)filter);
        }

        public ushort get_home_pin_logic(ushort CardNo, ushort axis, ref ushort org_logic, ref double filter)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // The card returns the filter as a ushort, so a ushort local receives it before it is
            // widened into the double filter. After this call filter therefore holds a whole
            // number from 0 to 65535.
            ushort flt = 0;
            ushort ret = (ushort)Dmc5480.d5480_get_config_HOME_PIN_logic(axis_num, ref org_logic, ref flt);
            filter = flt;
            return ret;
        }

        /// <summary>
        /// home_dir, vel, mode and EZ_count are forwarded unchanged for the flat axis.
        /// </summary>
        public ushort set_homemode(ushort CardNo, ushort axis, ushort home_dir, double vel, ushort mode, ushort EZ_count)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_config_home_mode(axis_num, home_dir, vel, mode, EZ_count);
        }

        public ushort get_homemode(ushort CardNo, ushort axis, ref ushort home_dir, ref double vel, ref ushort home_mode, ref ushort Z_count)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_get_config_home_mode(axis_num, ref home_dir, ref vel, ref home_mode, ref Z_count);
        }

        /// <summary>
        /// home_mode is not passed; the card call takes only the flat axis number.
        /// </summary>
        public ushort home_move(ushort CardNo, ushort axis, ushort home_mode)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_home_move(axis_num);
        }
        #region home latch

        public ushort set_homelatch_mode(ushort CardNo, ushort axis, ushort enable, ushort logic, ushort source)
        {
            return 0;
        }

        public ushort get_homelatch_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort logic, ref ushort source)
        {
            return 0;
        }

        public ushort get_homelatch_flag(ushort CardNo, ushort axis)
        {
            return 0;
        }

        public ushort reset_homelatch_flag(ushort CardNo, ushort axis)
        {
            return 0;
        }

        public int get_homelatch_value(ushort CardNo, ushort axis)
        {
            return 0;
        }

        #endregion

        #region 手轮
        public ushort set_handwheel_channel(ushort CardNo, ushort index)
        {
            return 0;
        }

        public ushort get_handwheel_channel(ushort CardNo, ref ushort index)
        {
            return 0;
        }

        /// <summary>
        /// inmode and multi are passed for the flat axis; vh has no counterpart in the card call.
        /// </summary>
        public ushort set_handwheel_inmode(ushort CardNo, ushort axis, ushort inmode, int multi, double vh)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_set_handwheel_inmode(axis_num, inmode, multi);
        }

        public ushort get_handwheel_inmode(ushort CardNo, ushort axis, ref ushort inmode, ref int multi, ref double vh)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // The card reads the multiplier back as a double, so the int is copied into a double
            // local that starts at the caller's multi.
            double dmulti = multi;
            ushort ret = (ushort)Dmc5480.d5480_get_handwheel_inmode(axis_num, ref inmode, ref dmulti);
            // Casting back to int truncates toward zero: 2.9 becomes 2 and -1.5 becomes -1. vh is
            // never written.
            multi = (int)dmulti;
            return ret;
        }

        public ushort set_handwheel_inmode_extern(ushort CardNo, ushort inmode,
            ushort AxisNum, ushort[] AxisList, int[] multi)
        {
            return 0;
        }

        public ushort get_handwheel_inmode_extern(ushort CardNo, ref ushort inmode,
            ref ushort AxisNum, ushort[] AxisList, int[] multi)
        {
            return 0;
        }

        public ushort handwheel_move(ushort CardNo, ushort axis)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_handwheel_move(axis_num);
        }
        #endregion

        #region 编码器

        /// <summary>
        /// mode is sent unchanged as the counter input setting of the flat axis.
        /// </summary>
        public ushort set_counter_inmode(ushort CardNo, ushort axis, ushort mode)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_counter_config(axis_num, mode);
        }

        public ushort get_counter_inmode(ushort CardNo, ushort axis, ref ushort mode)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_get_counter_config(axis_num, ref mode);
        }

        /// <summary>
        /// The return value is the encoder count itself rather than a status, so 0 or a negative
        /// number is a normal reading.
        /// </summary>
        public int get_encoder(ushort CardNo, ushort axis)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return Dmc5480.d5480_get_encoder(axis_num);
        }

        /// <summary>
        /// encoder_value is written for the flat axis and the card function's status is returned.
        /// </summary>
        public ushort set_encoder(ushort CardNo, ushort axis, int encoder_value)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_set_encoder(axis_num, encoder_value);
        }

        /// <summary>
        /// filter is not forwarded; only ez_logic and ez_mode reach the card.
        /// </summary>
        public ushort set_ez_mode(ushort CardNo, ushort axis, ushort ez_logic, ushort ez_mode, double filter)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_config_EZ_PIN(axis_num, ez_logic, ez_mode);
        }

        /// <summary>
        /// Only logic and mode are read back; filter keeps the caller's value.
        /// </summary>
        public ushort get_ez_mode(ushort CardNo, ushort axis, ref ushort ez_logic, ref ushort ez_mode, ref double filter)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_get_config_EZ_PIN(axis_num, ref ez_logic, ref ez_mode);
        }

        /// <summary>
        /// filter is not forwarded; only ltc_logic and ltc_mode reach the card.
        /// </summary>
        public ushort set_ltc_mode(ushort CardNo, ushort axis, ushort ltc_logic, ushort ltc_mode, double filter)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_config_LTC_PIN(axis_num, ltc_logic, ltc_mode);
        }

        /// <summary>
        /// Only logic and mode are read back; filter keeps the caller's value.
        /// </summary>
        public ushort get_ltc_mode(ushort CardNo, ushort axis, ref ushort ltc_logic, ref ushort ltc_mode, ref double filter)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_get_config_LTC_PIN(axis_num, ref ltc_logic, ref ltc_mode);
        }

        /// <summary>
        /// Latch mode is set per card: CardNo is passed, and axis, latch_source and latch_channel
        /// are not used.
        /// </summary>
        public ushort set_latch_mode(ushort CardNo, ushort axis, ushort latch_mode, ushort latch_source, ushort latch_channel)
        {
            return (ushort)Dmc5480.d5480_config_latch_mode(CardNo, latch_mode);
        }

        /// <summary>
        /// Only latch_mode is read back; latch_source and latch_channel keep the caller's values.
        /// </summary>
        public ushort get_latch_mode(ushort CardNo, ushort axis, ref ushort latch_mode, ref ushort latch_source, ref ushort latch_channel)
        {
            return (ushort)Dmc5480.d5480_get_config_latch_mode(CardNo, ref latch_mode);
        }

        /// <summary>
        /// The latched value is read for the flat axis and cast to int; it is the reading itself,
        /// not a status.
        /// </summary>
        public int get_latch_value(ushort CardNo, ushort axis)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (int)(Dmc5480.d5480_get_latch_value(axis_num));
        }

        /// <summary>
        /// Unlike get_latch_value, the flag is read by CardNo, so axis is not used.
        /// </summary>
        public ushort get_latch_flag(ushort CardNo, ushort axis)
        {
            return (ushort)(Dmc5480.d5480_get_latch_flag(CardNo));
        }

        /// <summary>
        /// The reset also goes by CardNo; axis is not used.
        /// </summary>
        public ushort reset_latch_flag(ushort CardNo, ushort axis)
        {
            return (ushort)(Dmc5480.d5480_reset_latch_flag(CardNo));
        }

        /// <summary>
        /// Compare is configured per card. axis is passed as given, without the per-card offset,
        /// and queue is not used. The card receives enable, axis and cmp_source in that order.
        /// </summary>
        public ushort compare_set_config(ushort CardNo, ushort axis, ushort enable, ushort cmp_source, ushort queue)
        {
            return (ushort)(Dmc5480.d5480_compare_config(CardNo, enable, axis, cmp_source));
        }

        /// <summary>
        /// axis is a by-value parameter, so the axis the card writes back stays in this method and
        /// does not reach the caller. enable and cmp_source are returned through their ref
        /// arguments.
        /// </summary>
        public ushort compare_get_config(ushort CardNo, ushort axis, ref ushort enable, ref ushort cmp_source, ushort queue)
        {
            return (ushort)(Dmc5480.d5480_compare_get_config(CardNo, ref enable, ref axis, ref cmp_source));
        }

        /// <summary>
        /// Points are cleared by CardNo; axis and queue are not used.
        /// </summary>
        public ushort compare_clear_points(ushort CardNo, ushort axis, ushort queue)
        {
            return (ushort)(Dmc5480.d5480_compare_clear_points(CardNo));
        }

        /// <summary>
        /// Points are added by CardNo; axis and queue are not passed, while pos, dir and action go
        /// through unchanged.
        /// </summary>
        public ushort compare_add_point(ushort CardNo, ushort axis, int pos, ushort dir, ushort action, uint actpara, ushort queue)
        {
            // actpara is cast to int. In the default unchecked context, values above 2147483647
            // wrap: 4294967295 arrives as -1 and 2147483648 as -2147483648.
            int pActPara = (int)actpara;
            return (ushort)(Dmc5480.d5480_compare_add_point(CardNo, pos, dir, action, pActPara));
        }

        public ushort compare_get_current_point(ushort CardNo, ushort axis, ref int pos, ushort queue)
        {
            // The card returns the current point directly; it is written to pos.
            pos = Dmc5480.d5480_compare_get_current_point(CardNo);
            // The card gives no status in this call, so the method always reports 0.
            return 0;
        }

        /// <summary>
        /// The card's count of executed points is returned as the method result, cast to ushort;
        /// pointNum is not written.
        /// </summary>
        public ushort compare_get_points_runned(ushort CardNo, ushort axis, ref int pointNum, ushort queue)
        {
            return (ushort)(Dmc5480.d5480_compare_get_points_runned(CardNo));
        }

        /// <summary>
        /// The remaining-point count is likewise the return value, and pointNum keeps the caller's
        /// value.
        /// </summary>
        public ushort compare_get_points_remained(ushort CardNo, ushort axis, ref int pointNum, ushort queue)
        {
            return (ushort)(Dmc5480.d5480_compare_get_points_remained(CardNo));
        }

        public ushort compare_set_config_extern(ushort CardNo, ushort enable, ushort cmp_source)
        {
            return 0;
        }

        public ushort compare_get_config_extern(ushort CardNo, ref ushort enable, ref ushort cmp_source)
        {
            return 0;
        }

        public ushort compare_clear_points_extern(ushort CardNo)
        {
            return 0;
        }

        public ushort compare_add_point_extern(ushort CardNo, ushort[] axis, int[] pos, ushort[] dir, ushort action, uint actpara)
        {
            return 0;
        }

        public ushort compare_get_current_point_extern(ushort CardNo, int[] pos)
        {
            return 0;
        }

        public ushort compare_get_points_runned_extern(ushort CardNo, ref int pointNum)
        {
            return 0;
        }

        public ushort compare_get_points_remained_extern(ushort CardNo, ref int pointNum)
        {
            return 0;
        }
        #endregion

        #region IO口
        /// <summary>
        /// Inputs are read per card by bit number, and the card function's result is returned cast
        /// to ushort.
        /// </summary>
        public ushort read_inbit(ushort CardNo, ushort bitno)
        {
            return (ushort)Dmc5480.d5480_read_inbit(CardNo, bitno);
        }

        public ushort write_outbit(ushort CardNo, ushort bitno, ushort on_off)
        {
            return (ushort)Dmc5480.d5480_write_outbit(CardNo, bitno, on_off);
        }

        public ushort read_outbit(ushort CardNo, ushort bitno)
        {
            return (ushort)Dmc5480.d5480_read_outbit(CardNo, bitno);
        }

        /// <summary>
        /// The card's whole input port is read; portno is not passed.
        /// </summary>
        public uint read_inport(ushort CardNo, ushort portno)
        {
            return (uint)Dmc5480.d5480_read_inport(CardNo);
        }

        /// <summary>
        /// The card's whole output port is read; portno is not passed.
        /// </summary>
        public uint read_outport(ushort CardNo, ushort portno)
        {
            return (uint)Dmc5480.d5480_read_outport(CardNo);
        }

        /// <summary>
        /// Only outport_val is passed, so IoMask masks no bits in this method.
        /// </summary>
        public ushort write_outport(ushort CardNo, uint IoMask, uint outport_val)
        {
            return (ushort)Dmc5480.d5480_write_outport(CardNo, outport_val);
        }

        public ushort IO_TurnOutDelay(ushort CardNo, ushort bitno, uint DelayTime)
        {
            return 0;
        }

        public ushort SetIoCountMode(ushort CardNo, ushort bitno, ushort mode, uint filter)
        {
            return 0;
        }

        public ushort GetIoCountMode(ushort CardNo, ushort bitno, ref ushort mode, ref uint filter)
        {
            return 0;
        }

        public ushort SetIoCountValue(ushort CardNo, ushort bitno, uint CountValue)
        {
            return 0;
        }

        public ushort GetIoCountValue(ushort CardNo, ushort bitno, ref uint CountValue)
        {
            return 0;
        }

        /// <summary>
        /// enable and inp_logic are forwarded unchanged for the flat axis.
        /// </summary>
        public ushort set_inp_mode(ushort CardNo, ushort axis, ushort enable, ushort inp_logic)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_config_INP_PIN(axis_num, enable, inp_logic);
        }

        public ushort get_inp_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort inp_logic)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_get_config_INP_PIN(axis_num, ref enable, ref inp_logic);
        }

        /// <summary>
        /// erc_width and erc_off_time are passed unchanged together with enable and erc_logic for
        /// the flat axis.
        /// </summary>
        public ushort set_erc_mode(ushort CardNo, ushort axis, ushort enable, ushort erc_logic, ushort erc_width, ushort erc_off_time)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_config_ERC_PIN(axis_num, enable, erc_logic, erc_width, erc_off_time);
        }

        public ushort get_erc_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort erc_logic, ref ushort erc_width, ref ushort erc_off_time)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_get_config_ERC_PIN(axis_num, ref enable, ref erc_logic, ref erc_width, ref erc_off_time);
        }

        /// <summary>
        /// enable, alm_logic and alm_action are forwarded unchanged for the flat axis.
        /// </summary>
        public ushort set_alm_mode(ushort CardNo, ushort axis, ushort enable, ushort alm_logic, ushort alm_action)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_config_ALM_PIN(axis_num, enable, alm_logic, alm_action);
        }

        public ushort get_alm_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort alm_logic, ref ushort alm_action)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_get_config_ALM_PIN(axis_num, ref enable, ref alm_logic, ref alm_action);
        }

        /// <summary>
        /// on_off goes unchanged to the SEVON output of the flat axis.
        /// </summary>
        public ushort write_sevon_pin(ushort CardNo, ushort axis, ushort on_off)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_write_SEVON_PIN(axis_num, on_off);
        }

        /// <summary>
        /// Returns the card's RDY reading for the flat axis, cast to ushort.
        /// </summary>
        public ushort read_rdy_pin(ushort CardNo, ushort axis)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_read_RDY_PIN(axis_num);
        }

        public ushort write_erc_pin(ushort CardNo, ushort axis, ushort sel)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_write_ERC_PIN(axis_num, sel);
        }
        #endregion
        /// <summary>
        /// Returns the card's speed reading for the flat axis as a double; no status code is
        /// involved.
        /// </summary>
        public double read_current_speed(ushort CardNo, ushort axis)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return Dmc5480.d5480_read_current_speed(axis_num);
        }

        /// <summary>
        /// The position is the return value itself, so 0 or a negative int is a normal reading.
        /// </summary>
        public int get_position(ushort CardNo, ushort axis)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return Dmc5480.d5480_get_position(axis_num);
        }

        /// <summary>
        /// current_position is written for the flat axis, and the card function's status is
        /// returned.
        /// </summary>
        public ushort set_position(ushort CardNo, ushort axis, int current_position)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_set_position(axis_num, current_position);
        }

        /// <summary>
        /// Returns the card's done state for the flat axis, cast to ushort.
        /// </summary>
        public ushort check_done(ushort CardNo, ushort axis)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_check_done(axis_num);
        }

        public ushort check_done_multicoor(ushort CardNo, ushort crd)
        {
            return 0;
        }

        /// <summary>
        /// Returns the card's I/O status word for the flat axis, cast to ushort.
        /// </summary>
        public ushort axis_io_status(ushort CardNo, ushort axis)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)Dmc5480.d5480_axis_io_status(axis_num);
        }

        public ushort stop(ushort CardNo, ushort axis, ushort stop_mode, double dec)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // stop_mode 0 decelerates using dec. Any other value, such as 1, calls the immediate
            // stop, and dec is ignored.
            if (stop_mode == 0)
                return (ushort)Dmc5480.d5480_decel_stop(axis_num, dec);
            else
                return (ushort)Dmc5480.d5480_imd_stop(axis_num);
        }

        public ushort stop_multicoor(ushort CardNo, ushort crd, ushort stop_mode)
        {
            return 0;
        }

        /// <summary>
        /// The card call takes no arguments, so CardNo is not passed on.
        /// </summary>
        public ushort emg_stop(ushort CardNo)
        {
            return (ushort)Dmc5480.d5480_emg_stop();
        }

        public ushort LinkState(ushort CardNo, ref ushort State)
        {
            return 0;
        }

        public ushort get_CardIdList(ushort[] CardID)
        {
            return 0;
        }

        public int get_address_time(ushort CardNo, ushort axis)
        {
            return 0;
        }

        public int get_address_position(ushort CardNo, ushort axis)
        {
            return 0;
        }

        public int get_address_speed(ushort CardNo, ushort axis)
        {
            return 0;
        }

        public uint set_st_profile(ushort CardNo, ushort axis, double Min_Vel, double Max_Vel, double Tacc, double Tdec, int Tsacc, int Tsdec, double stop_vel)
        {
            return 0;
        }

        public uint s_vmove(ushort CardNo, ushort axis, ushort dir)
        {
            return 0;
        }

        public uint s_pmove(ushort CardNo, ushort axis, int Dist, ushort posi_mode)
        {
            return 0;
        }

        public int read_sevon_pin(ushort CardNo, ushort axis)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // Returns the SEVON reading as an int, without the ushort cast that write_sevon_pin
            // applies to its result.
            return Dmc5480.d5480_read_SEVON_PIN(axis_num);
        }

        public int read_cmp_pin(ushort CardNo, ushort axis)
        {
            return 0;
        }

        public uint write_cmp_pin(ushort CardNo, ushort axis, ushort on_off)
        {
            return 0;
        }

        public short set_pid(ushort CardNo, ushort axis, double Kp, double Ki, double Kd, double Kvff, double Isat, double CoSat, double CutOffFre)
        {
            return 0;
        }

        public short get_pid(ushort CardNo, ushort axis, ref double Kp, ref double Ki, ref double Kd, ref double Kvff, ref double Isat, ref double CoSat, ref double CutOffFre)
        {
            return 0;
        }
        #region 位置误差

        public short set_pos_error(ushort CardNo, ushort axis, int MaxPosError)
        {
            return 0;
        }

        public short get_pos_error(ushort CardNo, ushort axis, ref int MaxPosError)
        {
            return 0;
        }

        #endregion
        public short set_count_source(ushort CardNo, ushort axis, ushort CountSource)
        {
            return 0;
        }

        public short get_count_source(ushort CardNo, ushort axis, ref ushort CountSource)
        {
            return 0;
        }

        public short set_crd(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList)
        {
            return 0;
        }

        public short get_crd(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList)
        {
            return 0;
        }

        public short arc_move_center(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int[] Cen_Pos, ushort Arc_Dir, ushort posi_mode)
        {
            return 0;
        }

        public short arc_move_radius(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int Arc_Radius, ushort Arc_Dir, ushort posi_mode)
        {
            return 0;
        }

        public short arc_move_3points(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int[] Mid_Pos, ushort posi_mode)
        {
            return 0;
        }

        public short helix_move_center(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int[] Cen_Pos, ushort Arc_Dir, int Lead, ushort posi_mode)
        {
            return 0;
        }

        public short helix_move_radius(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int Arc_Radius, ushort Arc_Dir, int Lead, ushort posi_mode)
        {
            return 0;
        }

        public short helix_move_3points(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int[] Mid_Pos, int Lead, ushort posi_mode)
        {
            return 0;
        }
        #region 运动速度平滑处理
        public short set_move_curve(ushort CardNo, ushort axis, ushort CurveType, double EvenTime)
        {
            return 0;
        }

        public short get_move_curve(ushort CardNo, ushort axis, ref ushort CurveType, ref double EvenTime)
        {
            return 0;
        }

        public short set_arc_limit(ushort CardNo, ushort Crd, ushort Enable, double MaxCenAcc, double MaxArcError)
        {
            return 0;
        }

        public short get_arc_limit(ushort CardNo, ushort Crd, ref ushort Enable, ref double MaxCenAcc, ref double MaxArcError)
        {
            return 0;
        }

        #endregion

        #region 连续插补
        public short conti_open_list(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList)
        {
            return 0;
        }

        public short conti_close_list(ushort CardNo, ushort Crd)
        {
            return 0;
        }

        public short conti_reset_list(ushort CardNo, ushort Crd)
        {
            return 0;
        }

        public short conti_stop_list(ushort CardNo, ushort Crd, ushort stop_mode)
        {
            return 0;
        }

        public short conti_pause_list(ushort CardNo, ushort Crd)
        {
            return 0;
        }

        public short conti_start_list(ushort CardNo, ushort Crd)
        {
            return 0;
        }

        public int conti_remain_space(ushort CardNo, ushort Crd)
        {
            return 0;
        }

        public int conti_read_current_mark(ushort CardNo, ushort Crd)
        {
            return 0;
        }

        public short conti_line(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, int[] pPosList, ushort posi_mode)
        {
            return 0;
        }

        public short conti_arc_move_center(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int[] Cen_Pos, ushort Arc_Dir, ushort posi_mode)
        {
            return 0;
        }

        public short conti_arc_move_radius(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int Arc_Radius, ushort Arc_Dir, ushort posi_mode)
        {
            return 0;
        }

        public short conti_arc_move_3points(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int[] Mid_Pos, ushort posi_mode)
        {
            return 0;
        }

        public short conti_helix_move_center(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int[] Cen_Pos, ushort Arc_Dir, int Lead, ushort posi_mode)
        {
            return 0;
        }

        public short conti_helix_move_radius(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int Arc_Radius, ushort Arc_Dir, int Lead, ushort posi_mode)
        {
            return 0;
        }

        public short conti_helix_move_3points(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int[] Mid_Pos, int Lead, ushort posi_mode)
        {
            return 0;
        }

        public short conti_reverse_outbit(ushort CardNo, ushort Crd, ushort bitno, double ms_time)
        {
            return 0;
        }

        public short conti_delay_outbit(ushort CardNo, ushort Crd, ushort bitno, ushort on_off, double ms_time)
        {
            return 0;
        }

        public short conti_delay(ushort CardNo, ushort Crd, double ms_time)
        {
            return 0;
        }

        public short conti_change_speed_ratio(ushort CardNo, ushort Crd, double percent)
        {
            return 0;
        }

        public short conti_set_lookahead_mode(ushort CardNo, ushort Crd, ushort enable, int LookaheadSegments, double PathError, double LookAheadAcc)
        {
            return 0;
        }

        public short conti_get_lookahead_mode(ushort CardNo, ushort Crd, ref ushort enable, ref int LookaheadSegments, ref double PathError, ref double LookAheadAcc)
        {
            return 0;
        }

        public short conti_set_profile(ushort CardNo, ushort Crd, double Min_Vel, double Max_vel, double Tacc, double Tdec, double Stop_Vel)
        {
            return 0;
        }

        public short conti_set_profile_unit(ushort CardNo, ushort Crd, double Min_Vel, double Max_vel, double Tacc, double Tdec, double Stop_Vel)
        {
            return 0;
        }

        public short conti_line_unit(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, double[] Target_Pos, ushort posi_mode, int mark)
        {
            return 0;
        }

        public short conti_arc_move_center_unit(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, double[] Target_Pos, double[] Cen_Pos, ushort Arc_Dir, int Circle, ushort posi_mode, int mark)
        {
            return 0;
        }

        public short conti_arc_move_radius_unit(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, double[] Target_Pos, double Arc_Radius, ushort Arc_Dir, int Circle, ushort posi_mode, int mark)
        {
            return 0;
        }

        public short conti_arc_move_3points_unit(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, double[] Target_Pos, double[] Mid_Pos, int Circle, ushort posi_mode, int mark)
        {
            return 0;
        }

        public short conti_get_run_state(ushort CardNo, ushort Crd)
        {
            return 0;
        }
        #endregion

        #region CAN卡
        public short set_can_state(ushort CardNo, ushort NodeNum, ushort state, ushort baud)
        {
            return 0;
        }

        public short get_can_state(ushort CardNo, ref ushort NodeNum, ref ushort state)
        {
            return 0;
        }

        public short get_can_errcode(ushort CardNo, ref ushort Errcode)
        {
            return 0;
        }

        public short write_can_outbit(ushort CardNo, ushort Node, ushort bitno, ushort on_off)
        {
            return 0;
        }

        public short read_can_outbit(ushort CardNo, ushort Node, ushort bitno)
        {
            return 0;
        }

        public short read_can_inbit(ushort CardNo, ushort Node, ushort bitno)
        {
            return 0;
        }

        public short write_can_outport(ushort CardNo, ushort Node, uint outport_val)
        {
            return 0;
        }

        public uint read_can_outport(ushort CardNo, ushort Node)
        {
            return 0;
        }

        public uint read_can_inport(ushort CardNo, ushort Node)
        {
            return 0;
        }
        #endregion

        #region PWM
        public short set_pwm_enable(ushort CardNo, ushort enable)
        {
            return 0;
        }

        public short get_pwm_enable(ushort CardNo, ref ushort enable)
        {
            return 0;
        }

        public short conti_set_pwm_output(ushort CardNo, ushort Crd, ushort pwm_no, double fDuty, double fFre)
        {
            return 0;
        }

        public short set_pwm_output(ushort CardNo, ushort pwm_no, double fDuty, double fFre)
        {
            return 0;
        }

        public short get_pwm_output(ushort CardNo, ushort pwm_no, ref double fDuty, ref double fFre)
        {
            return 0;
        }
        #endregion

        #region 连续插补 考虑物理时间
        public short conti_delay_outbit_to_start(ushort CardNo, ushort Crd, ushort bitno, ushort on_off, double delay_value, ushort delay_mode, double ReverseTime)
        {
            return 0;
        }

        public short conti_delay_outbit_to_stop(ushort CardNo, ushort Crd, ushort bitno, ushort on_off, double delay_time, double ReverseTime)
        {
            return 0;
        }

        public short conti_ahead_outbit_to_stop(ushort CardNo, ushort Crd, ushort bitno, ushort on_off, double ahead_value, ushort ahead_mode, double ReverseTime)
        {
            return 0;
        }

        public short conti_delay(ushort CardNo, ushort Crd, double delay_time, int mark)
        {
            return 0;
        }

        public short conti_wait_input(ushort CardNo, ushort Crd, ushort bitno, ushort on_off, double TimeOut, long mark)
        {
            return 0;
        }

        public short conti_accurate_outbit_unit(ushort CardNo, ushort Crd, ushort cmp_no, ushort on_off, ushort map_axis, double abs_pos, ushort pos_source, double ReverseTime)
        {
            return 0;
        }

        public short conti_write_outbit(ushort CardNo, ushort Crd, ushort bitno, ushort on_off, double ReverseTime)
        {
            return 0;
        }
        #endregion

        #region 间隙补偿
        public short set_backlash(ushort CardNo, ushort axis, int backlash)
        {
            return 0;
        }

        public short get_backlash(ushort CardNo, ushort axis, ref int backlash)
        {
            return 0;
        }

        public short set_backlashTime(ushort CardNo, ushort axis, double BacklashTime)
        {
            return 0;
        }

        public short get_backlashTime(ushort CardNo, ushort axis, ref double BacklashTime)
        {
            return 0;
        }

        #endregion


        #region LATCH
        public short set_latch_stop_time(ushort CardNo, ushort axis, int time)
        {
            return 0;
        }

        public short get_latch_stop_time(ushort CardNo, ushort axis, ref int time)
        {
            return 0;
        }

        public short get_latch_flag_extern(ushort CardNo, ushort axis)
        {
            return 0;
        }

        public int get_latch_value_extern(ushort CardNo, ushort axis, ushort index)
        {
            return 0;
        }

        public short SetLtcOutMode(ushort CardNo, ushort axis, ushort enable, ushort bitno)
        {
            return 0;
        }

        public short GetLtcOutMode(ushort CardNo, ushort axis, ref ushort enable, ref ushort bitno)
        {
            return 0;
        }
        #endregion

        #region 连续插补速度平滑
        public short set_move_vector_curve(ushort CardNo, ushort crd, ushort CurveType, double EvenTime)
        {
            return 0;
        }

        public short get_move_vector_curve(ushort CardNo, ushort crd, ref ushort CurveType, ref double EvenTime)
        {
            return 0;
        }

        public short conti_set_lookahead_Acc(ushort CardNo, ushort Crd, uint LookaheadAcc)
        {
            return 0;
        }

        public short conti_get_lookahead_Acc(ushort CardNo, ushort Crd, ref uint LookaheadAcc)
        {
            return 0;
        }
        #endregion
        #region 单轴线性当量
        public short set_equiv(ushort CardNo, ushort axis, double equiv)
        {
            return 0;
        }

        public short get_equiv(ushort CardNo, ushort axis, ref double equiv)
        {
            return 0;
        }
        #endregion
        #region 多轴插补
        public short set_vector_profile_unit(ushort CardNo, ushort Crd, double Min_Vel, double Max_Vel, double Tacc, double Tdec, double Stop_Vel)
        {
            return 0;
        }

        public short get_vector_profile_unit(ushort CardNo, ushort Crd, ref double Min_Vel, ref double Max_Vel, ref double Tacc, ref double Tdec, ref double Stop_Vel)
        {
            return 0;
        }

        public short set_vector_s_profile(ushort CardNo, ushort Crd, ushort s_mode, double s_para)
        {
            return 0;
        }

        public short get_vector_s_profile(ushort CardNo, ushort Crd, ushort s_mode, ref double s_para)
        {
            return 0;
        }

        public short line_unit(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, double[] Target_Pos, ushort posi_mode)
        {
            return 0;
        }

        public short arc_move_center_unit(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, double[] Target_Pos, double[] Cen_Pos, ushort Arc_Dir, int Circle, ushort posi_mode)
        {
            return 0;
        }

        public short arc_move_radius_unit(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, double[] Target_Pos, double Arc_Radius, ushort Arc_Dir, int Circle, ushort posi_mode)
        {
            return 0;
        }

        public short arc_move_3points_unit(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, double[] Target_Pos, double[] Mid_Pos, int Circle, ushort posi_mode)
        {
            return 0;
        }
        #endregion

        public short read_current_speed_unit(ushort CardNo, ushort Axis, ref double current_speed)
        {
            return 0;
        }
        #region 齿轮/电子凸轮

        public short set_gear_follow_profile(ushort CardNo, ushort axis, ushort enable, ushort master_axis, double ratio)
        {
            return 0;
        }

        public short get_gear_follow_profile(ushort CardNo, ushort axis, ref ushort enable, ref ushort master_axis, ref double ratio)
        {
            return 0;
        }

        public short download_firmware(ushort CardNo, string FileName)
        {
            return 0;
        }

        public short set_da_enable(ushort CardNo, ushort enable)
        {
            return 0;
        }

        public short get_da_enable(ushort CardNo, ref ushort enable)
        {
            return 0;
        }

        public short set_da_output(ushort CardNo, ushort channel, double Vout)
        {
            return 0;
        }

        public short get_da_output(ushort CardNo, ushort channel, ref double Vout)
        {
            return 0;
        }

        public short conti_set_s_profile(ushort CardNo, ushort Crd, ushort s_mode, double s_para)
        {
            return 0;
        }

        public short conti_set_blend(ushort CardNo, ushort Crd, ushort enable)
        {
            return 0;
        }
        #endregion
    }
}
