/*
 * Implements the IDMCCard<T> card interface on top of the static DMC1C80 library calls, turning
 * each interface method into one or two library calls and converting the results to the
 * interface's return types. Axis-level methods first fold the card number and the per-card axis
 * into one global axis index, CardNo * m_axisNum + axis. Card-level methods, such as the EMG,
 * latch-mode, compare and digital I/O calls, hand CardNo to the library unchanged. Library results
 * are cast to ushort or short, and where the library returns a value instead of a status, the
 * method writes that value to its ref argument and returns 0. Opening and closing the board are
 * paired through the shared counter GlobalVariables.m_inInit, which board_init raises and
 * board_close lowers.
 */
using System.Windows.Forms;

namespace FenroFen
{
    public class DMC1C80Card<T> : IDMCCard<T>
    {
        /// <summary>
        /// Axes per card, used to build global axis indices: card 1, axis 3 gives 1 * 12 + 3 = 15,
        /// and card 0, axis 3 gives 3. Every per-axis method below repeats this formula, so
        /// changing this value shifts the index each of them sends to the library. The sum is
        /// computed as int and then cast to ushort, which keeps only the low 16 bits once it passes
        /// 65535.
        /// </summary>
        private ushort m_axisNum = 12;

        public DMC1C80Card()
        {
        }

        /// <summary>
        /// Raises the shared init counter and then opens the board through the library.
        /// </summary>
        public ushort board_init()
        {
            // The counter rises before the library call and whatever that call returns, so each
            // board_init needs a matching board_close to bring it back down.
            GlobalVariables.m_inInit++;
            // The library status is cast to ushort and handed back as this method's result.
            return (ushort)DMC1C80.d1c80_board_init();
        }

        public ushort board_close()
        {
            // Closes the board only while the counter is above zero, so a close with no open board
            // leaves the counter at zero and makes no library call. Both paths return 0, and the
            // library's own close result is not passed back to the caller.
            if (GlobalVariables.m_inInit > 0)
            {
                GlobalVariables.m_inInit--;
                DMC1C80.d1c80_board_close();
                return 0;
            }
            return 0;
        }

        /// <summary>
        /// Resets through the library with the fixed argument 0; no card number is taken, so every
        /// call sends that same value.
        /// </summary>
        public ushort board_reset()
        {
            return (ushort)DMC1C80.d1c80_board_reset(0);
        }

        public ushort get_CardInfList(ref ushort CardNo, uint[] CardTypeList, ushort[] CardIdList)
        {
            return 0;
        }

        /// <summary>
        /// The version arrives as the library's return value and is cast to uint, so the method has
        /// no status to report and returns 0.
        /// </summary>
        public ushort get_card_version(ushort CardNo, ref uint CardVersion)
        {
            CardVersion = (uint)DMC1C80.d1c80_get_card_version(CardNo);
            return 0;

        }

        public ushort get_card_soft_version(ushort CardNo, ref uint FirmID, ref uint SubFirmID)
        {
            ushort FirmID_short = 0;
            // The library fills a ushort firmware ID, so a ushort local receives it and is widened
            // into the uint FirmID afterwards. SubFirmID is passed straight through, and the
            // library status becomes the result.
            ushort ret_val = (ushort)DMC1C80.d1c80_get_card_soft_version(CardNo, ref FirmID_short, ref SubFirmID);
            FirmID = FirmID_short;
            return ret_val;
        }

        /// <summary>
        /// The library version call takes no card number, so LibVer is the same whichever card the
        /// caller means, and the method returns 0.
        /// </summary>
        public ushort get_card_lib_version(ref uint LibVer)
        {
            LibVer = DMC1C80.d1c80_get_lib_version();
            return 0;
        }

        public ushort get_total_axes(ushort CardNo, ref uint TotalAxis)
        {
            // The axis count comes back as the return value, so no error code can reach the
            // caller.
            TotalAxis = DMC1C80.d1c80_get_total_axes(CardNo);
            return 0;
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
        /// Soft limits are configured per global axis; enable, source, action and both limits go to
        /// the library unchanged.
        /// </summary>
        public ushort set_softlimit(ushort CardNo, ushort axis, ushort enable, ushort source_sel, ushort SL_action, int N_limit, int P_limit)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)DMC1C80.d1c80_config_softlimit(axis_num, enable, source_sel, SL_action, N_limit, P_limit);
        }

        /// <summary>
        /// Reads back the five soft-limit settings for the same global index that set_softlimit
        /// computes, so both calls must be given the same CardNo and axis to address one axis.
        /// </summary>
        public ushort get_softlimit(ushort CardNo, ushort axis, ref ushort enable, ref ushort source_sel, ref ushort SL_action, ref int N_limit, ref int P_limit)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)DMC1C80.d1c80_get_config_softlimit(axis_num, ref enable, ref source_sel, ref SL_action, ref N_limit, ref P_limit);
        }

        public ushort set_el_mode(ushort CardNo, ushort axis, ushort enable, ushort el_logic, ushort el_mode)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            uint ret = 0;
            // Two steps in a fixed order: the EL pins are enabled or disabled first, and logic and
            // mode are configured only if that step returns 0.
            ret = DMC1C80.d1c80_Enable_EL_PIN(axis_num, enable);
            // A nonzero status from the enable step is returned at once, so el_logic and el_mode
            // are not applied. The uint status is cast to ushort, keeping its low 16 bits.
            if (ret != 0)
            {
                return (ushort)ret;
            }
            else
            {
                return (ushort)DMC1C80.d1c80_config_EL_PIN(axis_num, el_logic, el_mode);
            }
        }

        public ushort get_el_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort el_logic, ref ushort el_mode)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            uint ret = 0;
            // Mirrors set_el_mode: the enable flag is read first, and if that read fails, el_logic
            // and el_mode come back exactly as the caller passed them in.
            ret = DMC1C80.d1c80_get_Enable_EL_PIN(axis_num, ref enable);
            if (ret != 0)
            {
                return (ushort)ret;
            }
            else
            {
                return (ushort)DMC1C80.d1c80_get_config_EL_PIN(axis_num, ref el_logic, ref el_mode);
            }
        }

        /// <summary>
        /// EMG settings are per card: CardNo goes to the library unchanged and axis is not used, so
        /// calls that differ only in axis send the same request.
        /// </summary>
        public ushort set_emg_mode(ushort CardNo, ushort axis, ushort enable, ushort emg_logic)
        {
            return (ushort)DMC1C80.d1c80_config_EMG_PIN(CardNo, enable, emg_logic);
        }

        /// <summary>
        /// Reads the card-wide EMG setting into enable and emg_logic; axis is not used here either.
        /// </summary>
        public ushort get_emg_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort emg_logic)
        {
            return (ushort)DMC1C80.d1c80_get_config_EMG_PIN(CardNo, ref enable, ref emg_logic);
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
        /// Profile velocities, times and stop velocity go unchanged to the library's extended
        /// profile call for the global axis; get_profile reads the same five values back through
        /// the matching call.
        /// </summary>
        public ushort set_profile(ushort CardNo, ushort axis, double Min_Vel, double Max_Vel, double Tacc, double Tdec, double stop_vel)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)DMC1C80.d1c80_set_profile_Extern(axis_num, Min_Vel, Max_Vel, Tacc, Tdec, stop_vel);
        }

        public ushort get_profile(ushort CardNo, ushort axis, ref double Min_Vel, ref double Max_Vel, ref double Tacc, ref double Tdec, ref double stop_vel)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)DMC1C80.d1c80_get_profile_Extern(axis_num, ref Min_Vel, ref Max_Vel, ref Tacc, ref Tdec, ref stop_vel);
        }

        public ushort set_s_profile(ushort CardNo, ushort axis, ushort s_mode, double s_para)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // Only s_para is sent; s_mode does not reach the library, and get_s_profile likewise
            // reads back s_para alone.
            return (ushort)DMC1C80.d1c80_set_s_profile(axis_num, s_para);
        }

        public ushort get_s_profile(ushort CardNo, ushort axis, ushort s_mode, ref double s_para)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)DMC1C80.d1c80_get_s_profile(axis_num, ref s_para);
        }

        /// <summary>
        /// Sets a card-wide vector profile. Only CardNo, Min_Vel, Max_Vel, Tacc and Tdec are
        /// passed, so Crd, s_para and Stop_Vel have no effect on the request.
        /// </summary>
        public ushort set_vector_profile_multicoor(ushort CardNo, ushort Crd, double s_para, double Min_Vel, double Max_Vel, double Tacc, double Tdec, double Stop_Vel)
        {
            return (ushort)DMC1C80.d1c80_set_vector_profile(CardNo, Min_Vel, Max_Vel, Tacc, Tdec);
        }

        public ushort get_vector_profile_multicoor(ushort CardNo, ushort Crd, ref double s_para, ref double Min_Vel, ref double Max_Vel, ref double Tacc, ref double Tdec, ref double Stop_Vel)
        {
            // The card's four values map to the setter's arguments in the same order. s_para and
            // Stop_Vel are never written, and Crd is ignored.
            return (ushort)DMC1C80.d1c80_get_vector_profile(CardNo, ref Min_Vel, ref Max_Vel, ref Tacc, ref Tdec);
        }

        /// <summary>
        /// Pulse output mode per global axis; outmode is passed as given and read back by
        /// get_pulse_outmode.
        /// </summary>
        public ushort set_pulse_outmode(ushort CardNo, ushort axis, ushort outmode)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)DMC1C80.d1c80_set_pulse_outmode(axis_num, outmode);
        }

        public ushort get_pulse_outmode(ushort CardNo, ushort axis, ref ushort outmode)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)DMC1C80.d1c80_get_pulse_outmode(axis_num, ref outmode);
        }

        /// <summary>
        /// Starts a point-to-point move of Dist on the global axis. Dist and posi_mode are passed
        /// unchanged, so their meaning is the library's.
        /// </summary>
        public ushort pmove(ushort CardNo, ushort axis, int Dist, ushort posi_mode)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)DMC1C80.d1c80_pmove(axis_num, Dist, posi_mode);
        }

        /// <summary>
        /// Starts a velocity move on the global axis with direction dir and speed vel, both passed
        /// as given.
        /// </summary>
        public ushort vmove(ushort CardNo, ushort axis, ushort dir, double vel)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)DMC1C80.d1c80_vmove(axis_num, dir, vel);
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

        public ushort reset_target_position(ushort CardNo, ushort axis, int dist, ushort posi_mode)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // Only dist is sent to the library; posi_mode is not passed, so the caller's choice of
            // mode does not change the request.
            return (ushort)DMC1C80.d1c80_reset_target_position(axis_num, dist);
        }
        public ushort change_speed(ushort CardNo, ushort axis, double Curr_Vel, double Taccdec)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // Only the new speed Curr_Vel is sent; Taccdec does not reach the library.
            return (ushort)DMC1C80.d1c80_change_speed(axis_num, Curr_Vel);
        }
        /// <summary>
        /// Moves axisNum axes of card CardNo along a line in one library call; crd is not used.
        /// axisList and DistList must each hold at least axisNum entries, or indexing throws
        /// IndexOutOfRangeException; any extra entries are ignored.
        /// </summary>
        public ushort line_multicoor(ushort CardNo, ushort crd, ushort axisNum, ushort[] axisList, int[] DistList, ushort posi_mode)
        {
            // Builds global indices in a new array, so axisList itself is not changed: with CardNo
            // 2 and axisList {0, 1}, axis_Num becomes {24, 25}.
            ushort[] axis_Num = new ushort[axisNum];
            for (int i = 0; i < axisNum; i++)
            {
                axis_Num[i] = (ushort)(CardNo * m_axisNum + axisList[i]);
            }
            // Copies just the first axisNum distances, so the array handed to the library has the
            // same length as the axis array even when DistList is longer.
            int[] Dist_List = new int[axisNum];
            for (int i = 0; i < axisNum; i++)
            {
                Dist_List[i] = DistList[i];
            }
            // With axisNum 0, both arrays are empty and the library receives a count of zero.
            return (ushort)DMC1C80.d1c80_lineN(axisNum, axis_Num, Dist_List, posi_mode);
        }

        /// <summary>
        /// As in line_multicoor, each entry of AxisList becomes a global index on card CardNo. crd
        /// is not used.
        /// </summary>
        public ushort arc_move_multicoor(ushort CardNo, ushort crd, ushort[] AxisList, int[] Target_Pos, int[] Cen_Pos, ushort Arc_Dir, ushort posi_mode)
        {
            // axis_Num takes AxisList's full length, since this method has no count argument,
            // unlike line_multicoor. Target_Pos and Cen_Pos are handed to the library as the
            // caller's arrays.
            ushort[] axis_Num = new ushort[AxisList.Length];
            for (int i = 0; i < AxisList.Length; i++)
            {
                axis_Num[i] = (ushort)(CardNo * m_axisNum + AxisList[i]);
            }
            // posi_mode 0 selects the relative arc call; every other value, not only 1, selects
            // d1c80_arc_move.
            if (posi_mode == 0)
            {
                return (ushort)DMC1C80.d1c80_rel_arc_move(axis_Num, Target_Pos, Cen_Pos, Arc_Dir);
            }
            else
            {
                return (ushort)DMC1C80.d1c80_arc_move(axis_Num, Target_Pos, Cen_Pos, Arc_Dir);
            }
        }

        public ushort set_home_pin_logic(ushort CardNo, ushort axis, ushort org_logic, double filter)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // The interface takes filter as a double but the library wants a ushort, so the
            // fraction is dropped: 2.7 becomes 2.
            return (ushort)DMC1C80.d1c80_config_HOME_PIN_logic(axis_num, org_logic, (ushort)filter);
        }

        public ushort get_home_pin_logic(ushort CardNo, ushort axis, ref ushort org_logic, ref double filter)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            ushort filter_val = 0;
            // The library reports the filter as a ushort. It is read into a local and widened to
            // double, so filter always comes back as a whole number.
            ushort ret = (ushort)DMC1C80.d1c80_get_config_HOME_PIN_logic(axis_num, ref org_logic, ref filter_val);
            filter = filter_val;
            return ret;
        }

        /// <summary>
        /// Stores homing direction, speed, mode and EZ count for the global axis in one library
        /// call; home_move below sends only the axis index.
        /// </summary>
        public ushort set_homemode(ushort CardNo, ushort axis, ushort home_dir, double vel, ushort mode, ushort EZ_count)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)DMC1C80.d1c80_config_home_mode(axis_num, home_dir, vel, mode, EZ_count);
        }

        public ushort get_homemode(ushort CardNo, ushort axis, ref ushort home_dir, ref double vel, ref ushort home_mode, ref ushort Z_count)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)DMC1C80.d1c80_get_config_home_mode(axis_num, ref home_dir, ref vel, ref home_mode, ref Z_count);
        }

        public ushort home_move(ushort CardNo, ushort axis, ushort home_mode)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // home_mode is not passed on. Within this class, the only homing mode handed to the
            // card is the one given to set_homemode.
            return (ushort)DMC1C80.d1c80_home_move(axis_num);
        }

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

        public ushort set_handwheel_channel(ushort CardNo, ushort index)
        {
            return 0;
        }
        public ushort get_handwheel_channel(ushort CardNo, ref ushort index)
        {
            return 0;
        }

        public ushort set_handwheel_inmode(ushort CardNo, ushort axis, ushort inmode, int multi, double vh)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // inmode and multi are passed for the global axis; vh does not reach the library.
            return (ushort)DMC1C80.d1c80_set_handwheel_inmode(axis_num, inmode, multi);
        }

        public ushort get_handwheel_inmode(ushort CardNo, ushort axis, ref ushort inmode, ref int multi, ref double vh)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            double multi_num = 0;
            // The library reports the multiplier as a double. vh receives it unchanged and multi
            // receives its truncated int value, so 2.5 gives vh 2.5 and multi 2.
            ushort ret = (ushort)DMC1C80.d1c80_get_handwheel_inmode(axis_num, ref inmode, ref multi_num);
            vh = multi_num;
            multi = (int)multi_num;
            return ret;
        }


        public ushort set_handwheel_inmode_extern(ushort CardNo, ushort inmode, ushort AxisNum, ushort[] AxisList, int[] multi)
        {
            return 0;
        }

        public ushort get_handwheel_inmode_extern(ushort CardNo, ref ushort inmode, ref ushort AxisNum, ushort[] AxisList, int[] multi)
        {
            return 0;
        }

        /// <summary>
        /// Sends only the global axis index to the handwheel move call.
        /// </summary>
        public ushort handwheel_move(ushort CardNo, ushort axis)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)DMC1C80.d1c80_handwheel_move(axis_num);
        }

        /// <summary>
        /// Counter input mode for the global axis, set here and read back through
        /// get_counter_inmode.
        /// </summary>
        public ushort set_counter_inmode(ushort CardNo, ushort axis, ushort mode)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)DMC1C80.d1c80_counter_config(axis_num, mode);
        }

        public ushort get_counter_inmode(ushort CardNo, ushort axis, ref ushort mode)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)DMC1C80.d1c80_get_counter_config(axis_num, ref mode);
        }

        /// <summary>
        /// Returns the library's encoder count directly, so no status code can come back from this
        /// method.
        /// </summary>
        public int get_encoder(ushort CardNo, ushort axis)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return DMC1C80.d1c80_get_encoder(axis_num);
        }

        public ushort set_encoder(ushort CardNo, ushort axis, int encoder_value)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)DMC1C80.d1c80_set_encoder(axis_num, encoder_value);
        }

        public ushort set_ez_mode(ushort CardNo, ushort axis, ushort ez_logic, ushort ez_mode, double filter)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // filter is not sent; only ez_logic and ez_mode go to the library, and get_ez_mode
            // leaves filter as the caller passed it.
            return (ushort)DMC1C80.d1c80_config_EZ_PIN(axis_num, ez_logic, ez_mode);
        }

        public ushort get_ez_mode(ushort CardNo, ushort axis, ref ushort ez_logic, ref ushort ez_mode, ref double filter)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)DMC1C80.d1c80_get_config_EZ_PIN(axis_num, ref ez_logic, ref ez_mode);
        }

        public ushort set_ltc_mode(ushort CardNo, ushort axis, ushort ltc_logic, ushort ltc_mode, double filter)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // As with the EZ pin, filter is not sent here, and get_ltc_mode leaves it unchanged.
            return (ushort)DMC1C80.d1c80_config_LTC_PIN(axis_num, ltc_logic, ltc_mode);
        }

        public ushort get_ltc_mode(ushort CardNo, ushort axis, ref ushort ltc_logic, ref ushort ltc_mode, ref double filter)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)DMC1C80.d1c80_get_config_LTC_PIN(axis_num, ref ltc_logic, ref ltc_mode);
        }

        public ushort set_latch_mode(ushort CardNo, ushort axis, ushort latch_mode, ushort latch_source, ushort latch_channel)
        {
            // Latch mode is card-wide: only CardNo and latch_mode are passed, so axis,
            // latch_source and latch_channel are not used, and get_latch_mode fills latch_mode
            // alone.
            return (ushort)DMC1C80.d1c80_config_latch_mode(CardNo, latch_mode);
        }

        public ushort get_latch_mode(ushort CardNo, ushort axis, ref ushort latch_mode, ref ushort latch_source, ref ushort latch_channel)
        {
            return (ushort)DMC1C80.d1c80_get_config_latch_mode(CardNo, ref latch_mode);
        }

        /// <summary>
        /// The latch value is read per global axis, while the latch flag and its reset below
        /// address the card as a whole.
        /// </summary>
        public int get_latch_value(ushort CardNo, ushort axis)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return DMC1C80.d1c80_get_latch_value( axis_num);
        }

        public ushort get_latch_flag(ushort CardNo, ushort axis)
        {
            // CardNo goes to the library and axis is not used, so every axis of a card gets the
            // same request.
            return (ushort)DMC1C80.d1c80_get_latch_flag(CardNo);
        }


        /// <summary>
        /// Clears the card-wide latch flag; axis is not used.
        /// </summary>
        public ushort reset_latch_flag(ushort CardNo, ushort axis)
        {
            return (ushort)DMC1C80.d1c80_reset_latch_flag(CardNo);
        }

        public ushort compare_set_config(ushort CardNo, ushort axis, ushort enable, ushort cmp_source, ushort queue)
        {
            // The compare unit is configured per card. Unlike the per-axis methods, axis is passed
            // as given rather than as CardNo * m_axisNum + axis, and the library's argument order
            // is enable, axis, cmp_source; queue is not used.
            return (ushort)DMC1C80.d1c80_compare_config(CardNo, enable, axis, cmp_source);
        }

        public ushort compare_get_config(ushort CardNo, ushort axis, ref ushort enable, ref ushort cmp_source, ushort queue)
        {
            // The axis written back through ref lands in this method's own copy of the parameter,
            // so only enable and cmp_source reach the caller.
            return (ushort)DMC1C80.d1c80_compare_get_config(CardNo, ref enable, ref axis, ref cmp_source);
        }

        /// <summary>
        /// Clears the compare points of the whole card; axis and queue are not sent.
        /// </summary>
        public ushort compare_clear_points(ushort CardNo, ushort axis, ushort queue)
        {
            return (ushort)DMC1C80.d1c80_compare_clear_points(CardNo);
        }

        public ushort compare_add_point(ushort CardNo, ushort axis, int pos, ushort dir, ushort action, uint actpara, ushort queue)
        {
            // axis and queue are not sent. actpara is cast from uint to int, so values above
            // int.MaxValue wrap to negative: 2147483648 becomes -2147483648.
            return (ushort)DMC1C80.d1c80_compare_add_point(CardNo, pos, dir, action, (int)actpara);
        }

        public ushort compare_get_current_point(ushort CardNo, ushort axis, ref int pos, ushort queue)
        {
            // The current compare point arrives as the library's return value, so pos is filled
            // from it and the method returns 0; axis and queue are not used.
            pos = DMC1C80.d1c80_compare_get_current_point(CardNo);
            return 0;
        }

        public ushort compare_get_points_runned(ushort CardNo, ushort axis, ref int pointNum, ushort queue)
        {
            // Same pattern as compare_get_current_point: the count is the library's return value
            // and the method returns 0.
            pointNum = DMC1C80.d1c80_compare_get_points_runned(CardNo);
            return 0;
        }

        public ushort compare_get_points_remained(ushort CardNo, ushort axis, ref int pointNum, ushort queue)
        {
            // The remaining-point count is likewise taken from the return value, per card.
            pointNum = DMC1C80.d1c80_compare_get_points_remained(CardNo);
            return 0;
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

        /// <summary>
        /// Digital I/O is addressed per card by bit number; the library's result is cast to ushort
        /// and returned.
        /// </summary>
        public ushort read_inbit(ushort CardNo, ushort bitno)
        {
            return (ushort)DMC1C80.d1c80_read_inbit(CardNo, bitno);
        }

        public ushort write_outbit(ushort CardNo, ushort bitno, ushort on_off)
        {
            // on_off is sent as given for bit bitno of card CardNo.
            return (ushort)DMC1C80.d1c80_write_outbit(CardNo, bitno, on_off);
        }

        public ushort read_outbit(ushort CardNo, ushort bitno)
        {
            return (ushort)DMC1C80.d1c80_read_outbit(CardNo, bitno);
        }

        public uint read_inport(ushort CardNo, ushort portno)
        {
            uint ret_inp_val = 0;
            // portno is not passed, so every port number reads the same card-wide input value,
            // cast to uint.
            ret_inp_val = (uint)DMC1C80.d1c80_read_inport(CardNo);
            return ret_inp_val;
        }

        public uint read_outport(ushort CardNo, ushort portno)
        {
            uint ret_outp_val = 0;
            // As in read_inport, portno does not reach the library.
            ret_outp_val = (uint)DMC1C80.d1c80_read_outport(CardNo);
            return ret_outp_val;
        }

        public ushort write_outport(ushort CardNo, uint IoMask, uint outport_val)
        {
            // Only outport_val reaches the card as the port value; IoMask is not passed.
            return (ushort)DMC1C80.d1c80_write_outport(CardNo, outport_val);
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

        public ushort set_inp_mode(ushort CardNo, ushort axis, ushort enable, ushort inp_logic)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // INP pin enable and logic per global axis, read back by get_inp_mode.
            return (ushort)DMC1C80.d1c80_config_INP_PIN(axis_num, enable, inp_logic);
        }

        public ushort get_inp_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort inp_logic)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)DMC1C80.d1c80_get_config_INP_PIN(axis_num, ref enable, ref inp_logic);
        }

        public ushort set_erc_mode(ushort CardNo, ushort axis, ushort enable, ushort erc_logic, ushort erc_width, ushort erc_off_time)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // Enable, logic, width and off time go to the library for the global axis, and
            // get_erc_mode reads all four back.
            return (ushort)DMC1C80.d1c80_config_ERC_PIN(axis_num, enable, erc_logic, erc_width, erc_off_time);
        }

        public ushort get_erc_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort erc_logic, ref ushort erc_width, ref ushort erc_off_time)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)DMC1C80.d1c80_get_config_ERC_PIN(axis_num, ref enable, ref erc_logic, ref erc_width, ref erc_off_time);
        }

        public ushort set_alm_mode(ushort CardNo, ushort axis, ushort enable, ushort alm_logic, ushort alm_action)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // ALM pin enable, logic and action per global axis, read back by get_alm_mode.
            return (ushort)DMC1C80.d1c80_config_ALM_PIN(axis_num, enable, alm_logic, alm_action);
        }

        public ushort get_alm_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort alm_logic, ref ushort alm_action)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (ushort)DMC1C80.d1c80_get_config_ALM_PIN(axis_num, ref enable, ref alm_logic, ref alm_action);
        }

        public ushort write_sevon_pin(ushort CardNo, ushort axis, ushort on_off)
        {
            return 0;
        }

        public ushort read_rdy_pin(ushort CardNo, ushort axis)
        {
            return 0;
        }

        public ushort write_erc_pin(ushort CardNo, ushort axis, ushort sel)
        {
            return 0;
        }

        public double read_current_speed(ushort CardNo, ushort axis)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // Returns the library's speed as a double with no status code.
            return DMC1C80.d1c80_read_current_speed(axis_num);
        }

        public int get_position(ushort CardNo, ushort axis)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // Returns the library's int position for the global axis directly.
            return DMC1C80.d1c80_get_position(axis_num);
        }



        public ushort set_position(ushort CardNo, ushort axis, int current_position)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // Sends current_position as the new position of the global axis; the library status is
            // cast to ushort.
            return (ushort)DMC1C80.d1c80_set_position(axis_num, current_position);
        }



        public ushort check_done(ushort CardNo, ushort axis)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // Returns the library's done value for the global axis, cast to ushort; its meaning is
            // the library's.
            return (ushort)DMC1C80.d1c80_check_done(axis_num);
        }

        public ushort check_done_multicoor(ushort CardNo, ushort crd)
        {
            return 0;
        }

        /// <summary>
        /// Reads the card's raw IO status word for the global axis and rebuilds it as
        /// AxisIoStatusEnum flags, one test per bit, so callers get the interface's bit layout
        /// rather than the card's.
        /// </summary>
        public ushort axis_io_status(ushort CardNo, ushort axis)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // Starts at 0, so a raw word with none of the tested bits set returns 0.
            ushort ret_exio_st = 0;
            // Only bits 0x01 through 0x100 are tested, and any higher bits in the raw word are
            // dropped. For example, a raw 0x05 yields AxisIoPEL | AxisIoORG.
            ushort exio_state = (ushort)(DMC1C80.d1c80_axis_io_status(axis_num));
            if ((exio_state & (0x01)) != 0)
            {
                ret_exio_st = (ushort)((int)(ret_exio_st) | (int)(AxisIoStatusEnum.AxisIoPEL));
            }
            if ((exio_state & (0x02)) != 0)
            {
                ret_exio_st = (ushort)((int)(ret_exio_st) | (int)(AxisIoStatusEnum.AxisIoMEL));
            }
            if ((exio_state & (0x04)) != 0)
            {
                ret_exio_st = (ushort)((int)(ret_exio_st) | (int)(AxisIoStatusEnum.AxisIoORG));
            }
            if ((exio_state & (0x08)) != 0)
            {
                ret_exio_st = (ushort)((int)(ret_exio_st) | (int)(AxisIoStatusEnum.AxisIoALM));
            }

			if ((exio_state & (0x10)) != 0)
			{
				ret_exio_st = (ushort)((int)(ret_exio_st) | (int)(AxisIoStatusEnum.AxisIoRDY));
			}

            if ((exio_state & (0x20)) != 0)
            {
                ret_exio_st = (ushort)((int)(ret_exio_st) | (int)(AxisIoStatusEnum.AxisIoDIR));
            }
            if ((exio_state & (0x40)) != 0)
            {
                ret_exio_st = (ushort)((int)(ret_exio_st) | (int)(AxisIoStatusEnum.AxisIoEZ));
            }
            if ((exio_state & (0x80)) != 0)
            {
                ret_exio_st = (ushort)((int)(ret_exio_st) | (int)(AxisIoStatusEnum.AxisIoLTC));
            }
            // Each flag is ORed in on its own, so several can be set at once; 0x100 is the last
            // bit mapped.
            if ((exio_state & (0x100)) != 0) 
            {
                ret_exio_st = (ushort)((int)(ret_exio_st) | (int)(AxisIoStatusEnum.AxisIoSD));
            }

            return ret_exio_st;
        }

        public ushort stop(ushort CardNo, ushort axis, ushort stop_mode, double dec)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // stop_mode 0 decelerates using dec; any other value stops immediately and ignores
            // dec.
            if (stop_mode == 0)
            {
                return (ushort)DMC1C80.d1c80_decel_stop(axis_num, dec);
            }
            else
            {
                return (ushort)DMC1C80.d1c80_imd_stop(axis_num);
            }
        }

        public ushort stop_multicoor(ushort CardNo, ushort crd, ushort stop_mode)
        {
            return 0;
        }

        public ushort emg_stop(ushort CardNo) 
        {
            // The library's emergency stop takes no card number, so CardNo is not used.
            return (ushort)DMC1C80.d1c80_emg_stop();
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
            return 0;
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

        public short set_pos_error(ushort CardNo, ushort axis, int MaxPosError)
        { 
            return 0;
        }

        public short get_pos_error(ushort CardNo, ushort axis, ref int MaxPosError)
        { 
            return 0;
        }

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
            return  0;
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

        public short conti_change_speed_ratio(ushort CardNo,ushort Crd,double percent)
        { 
            return 0;
        }

        public short conti_set_lookahead_mode(ushort CardNo, ushort Crd, ushort enable, int LookaheadSegments, double PathError,double LookAheadAcc)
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

        public short set_backlash(ushort CardNo, ushort axis, int backlash)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            // Backlash is set and read per global axis; the library status is cast to short to
            // match this group's return type.
            return (short)DMC1C80.d1c80_set_backlash(axis_num, backlash);
        }

        public short get_backlash(ushort CardNo, ushort axis, ref int backlash)
        {
            ushort axis_num = (ushort)(CardNo * m_axisNum + axis);
            return (short)DMC1C80.d1c80_get_backlash(axis_num, ref backlash);
        }

        public short set_backlashTime(ushort CardNo, ushort axis, double BacklashTime)
        {
            return 0;
        }
        public short get_backlashTime(ushort CardNo, ushort axis, ref double BacklashTime)
        {
            return 0;
        }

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

        public short set_equiv(ushort CardNo, ushort axis, double equiv)
        {
            return 0;
        }

        public short get_equiv(ushort CardNo, ushort axis, ref double equiv)
        {
            return 0;
        }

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

        public short read_current_speed_unit(ushort CardNo, ushort Axis, ref double current_speed)
        {
            return 0;
        }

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

        public short conti_set_blend(ushort CardNo, ushort Crd,ushort enable)
        {
            return 0;
        }
    }
}
