/*
 * Adapts the card-plus-axis calls of IDMCCard<T> to the static DMC2C80 functions. Most of those
 * functions take a single flattened axis id, built as CardNo * m_axisNum + axis. Card-wide
 * operations (emergency input, latch mode and flag, position compare, general I/O) pass CardNo
 * itself and drop the axis argument. board_init and board_close share the GlobalVariables.m_inInit
 * counter, so the two calls are meant to be paired. Members whose body is only "return 0" make no
 * DMC2C80 call and leave their ref arguments as the caller passed them; the others return the
 * DMC2C80 result cast to the interface's return type.
 */
using System;

namespace FenroFen
{
    public class DMC2C80Card<T> : IDMCCard<T>
    {
        /// <summary>
        /// Axis slots reserved per card when flattening card and axis into one id: card 0 owns ids
        /// 0 to 11, card 1 owns 12 to 23, and so on. Changing it changes which physical axis every
        /// per-axis call reaches.
        /// </summary>
        private UInt16 m_axisNum = 12;
        public DMC2C80Card( )
        {
        }
        /// <summary>
        /// Raises the shared init counter before calling into the board, so the counter goes up
        /// even when d2c80_board_init reports a failure; the native result is returned cast to
        /// ushort.
        /// </summary>
        public ushort board_init( )
        {
            GlobalVariables.m_inInit++;
            return (ushort)DMC2C80.d2c80_board_init();
        }
        /// <summary>
        /// Each board_init adds one to the shared counter and each board_close takes one off, but
        /// only while it is above zero. d2c80_board_close runs on every close while the counter is
        /// positive, not only on the last one. With the counter at zero nothing is called and 0 is
        /// returned. The native close result is not passed back, so this method returns 0 on both
        /// paths.
        /// </summary>
        public ushort board_close()
        {
            if ( GlobalVariables.m_inInit > 0)
            {
                GlobalVariables.m_inInit--;
                DMC2C80.d2c80_board_close();
                return 0;
            }
            else
            {
                return (ushort)(0);
            }
        }
        /// <summary>
        /// Always resets with the literal argument 0, whatever card the caller means.
        /// </summary>
        public ushort board_reset()
        {
            return (ushort)DMC2C80.d2c80_board_reset(0);
        }
        public ushort get_CardInfList(ref UInt16 CardNo, UInt32[] CardTypeList, UInt16[] CardIdList)
        {
            return 0;
        }
        /// <summary>
        /// Writes the native version value, widened to uint, into CardVersion. The method itself
        /// always returns 0, so a failure can only show in the version value.
        /// </summary>
        public ushort get_card_version(ushort CardNo, ref uint CardVersion)
        {
            CardVersion = (uint)DMC2C80.d2c80_get_card_version(CardNo);
            return 0;
        }
        /// <summary>
        /// The firmware id arrives in a 16-bit temporary and is then widened into the uint FirmID.
        /// SubFirmID is handed to the native call by ref directly. Unlike get_card_version, the
        /// native return code is passed back.
        /// </summary>
        public ushort get_card_soft_version(ushort CardNo, ref uint FirmID, ref uint SubFirmID)
        {
            UInt16 tempFirmID = 0;
            ushort res = (ushort)DMC2C80.d2c80_get_card_soft_version(CardNo, ref tempFirmID, ref SubFirmID);
            FirmID = tempFirmID;
            return res;
        }
        /// <summary>
        /// CardNo is not involved: the library version comes straight from d2c80_get_lib_version,
        /// and the method always returns 0.
        /// </summary>
        public ushort get_card_lib_version(ref uint LibVer)
        {
            LibVer = DMC2C80.d2c80_get_lib_version();
            return 0;
        }
        /// <summary>
        /// Stores the native axis count widened to uint and always returns 0.
        /// </summary>
        public ushort get_total_axes(ushort CardNo, ref uint TotalAxis)
        {
            TotalAxis = (uint)DMC2C80.d2c80_get_total_axes(CardNo);
            return 0;
        }
        public ushort set_AxisIoMap(ushort CardNo, ushort Axis, ushort IoType, ushort MapIoType, ushort MapIoIndex, double Filter)
        {
            return 0;
        }
        public ushort get_AxisIoMap(ushort CardNo, ushort Axis, ushort IoType, ref UInt16 MapIoType, ref UInt16 MapIoIndex, ref double Filter)
        {
            return 0;
        }
        public ushort download_configfile(ushort CardNo, string FileName)
        {
            return 0;
        }

        /// <summary>
        /// Flattens the axis before configuring; for example card 1, axis 3 gives 1 * 12 + 3 = 15.
        /// The sum is computed as int and then cast to UInt16, so it wraps modulo 65536. The
        /// remaining arguments go through to d2c80_config_softlimit unchanged.
        /// </summary>
        public ushort set_softlimit(ushort CardNo, ushort axis, ushort enable, ushort source_sel, ushort SL_action, int N_limit, int P_limit)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_config_softlimit(axisId, enable, source_sel, SL_action, N_limit, P_limit);
        }

        /// <summary>
        /// Uses the same flattened id as set_softlimit, so reading back card 1, axis 3 queries id
        /// 15. All five ref outputs are filled by the native call.
        /// </summary>
        public ushort get_softlimit(ushort CardNo, ushort axis, ref ushort enable, ref ushort source_sel, ref ushort SL_action, ref int N_limit, ref int P_limit)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_get_config_softlimit(axisId, ref enable, ref source_sel, ref SL_action, ref N_limit, ref P_limit );
        }

        /// <summary>
        /// Makes two native calls in order: first enable or disable the EL input, then set its
        /// logic and mode. If enabling returns nonzero, that code is returned and the logic/mode
        /// step is skipped, so a failed enable leaves the previous logic and mode in place.
        /// </summary>
        public ushort set_el_mode(ushort CardNo, ushort axis, ushort enable, ushort el_logic, ushort el_mode)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            uint res = 0;
            res = (uint)DMC2C80.d2c80_Enable_EL_PIN(axisId, enable);
            if (res != 0)
            {
                return (ushort)res;
            }

            return (ushort)DMC2C80.d2c80_config_EL_PIN(axisId, el_logic, el_mode);
        }

        /// <summary>
        /// Mirrors set_el_mode. It reads the enable state first and returns straight away on a
        /// nonzero code. In that case el_logic and el_mode keep whatever the caller passed in.
        /// </summary>
        public ushort get_el_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort el_logic, ref ushort el_mode)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            uint res = 0;
            res = (uint)DMC2C80.d2c80_get_Enable_EL_PIN(axisId, ref enable);
            if (res != 0)
            {
                return (ushort)res;
            }
            return (ushort)DMC2C80.d2c80_get_config_EL_PIN(axisId, ref el_logic, ref el_mode);
        }

        /// <summary>
        /// The emergency input is configured per card: CardNo goes to the native call as it is and
        /// axis is not passed. Every axis on the card therefore shares one setting.
        /// </summary>
        public ushort set_emg_mode(ushort CardNo, ushort axis, ushort enable, ushort emg_logic)
        {
            return (ushort)DMC2C80.d2c80_config_EMG_PIN(CardNo, enable, emg_logic);
        }

        /// <summary>
        /// Reads the card-wide emergency input setting, so the answer is the same for every axis
        /// argument.
        /// </summary>
        public ushort get_emg_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort emg_logic)
        {
            return (ushort)DMC2C80.d2c80_get_config_EMG_PIN(CardNo, ref enable, ref emg_logic);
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
        /// Passes all five profile values unchanged to d2c80_set_profile_Extern for the flattened
        /// axis; no range checking happens here.
        /// </summary>
        public ushort set_profile(ushort CardNo, ushort axis, double Min_Vel, double Max_Vel, double Tacc, double Tdec, double stop_vel)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_set_profile_Extern(axisId, Min_Vel, Max_Vel, Tacc, Tdec, stop_vel);
        }

        /// <summary>
        /// Reads back the profile set through d2c80_set_profile_Extern, filling all five ref values
        /// for the flattened axis.
        /// </summary>
        public ushort get_profile(ushort CardNo, ushort axis, ref double Min_Vel, ref double Max_Vel, ref double Tacc, ref double Tdec, ref double stop_vel)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_get_profile_Extern(axisId, ref Min_Vel, ref Max_Vel , ref Tacc , ref Tdec , ref stop_vel);
        }

        /// <summary>
        /// Only s_para reaches the card; s_mode is not passed on, so every mode value sets the same
        /// single S-curve parameter.
        /// </summary>
        public ushort set_s_profile(ushort CardNo, ushort axis, ushort s_mode, double s_para)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_set_s_profile (axisId, s_para);
        }

        /// <summary>
        /// s_mode is not passed on, so the value read back is the same for every mode argument.
        /// </summary>
        public ushort get_s_profile(ushort CardNo, ushort axis, ushort s_mode, ref double s_para)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_get_s_profile (axisId, ref s_para);
        }

        /// <summary>
        /// Sets the vector profile card-wide: CardNo is passed where the per-axis calls pass a
        /// flattened id. Crd, s_para and Stop_Vel are not passed on; only the minimum and maximum
        /// speeds and the two ramp times are sent.
        /// </summary>
        public ushort set_vector_profile_multicoor(ushort CardNo, ushort Crd, double s_para, double Min_Vel, double Max_Vel, double Tacc, double Tdec, double Stop_Vel)
        {
           return (ushort)DMC2C80.d2c80_set_vector_profile(CardNo, Min_Vel, Max_Vel, Tacc, Tdec);
        }

        /// <summary>
        /// Fills only Min_Vel, Max_Vel, Tacc and Tdec from the card. s_para and Stop_Vel keep the
        /// values the caller supplied.
        /// </summary>
        public ushort get_vector_profile_multicoor(ushort CardNo, ushort Crd, ref double s_para, ref double Min_Vel, ref double Max_Vel, ref double Tacc, ref double Tdec, ref double Stop_Vel)
        {
            return (ushort)DMC2C80.d2c80_get_vector_profile(CardNo, ref Min_Vel, ref Max_Vel, ref Tacc, ref Tdec);
        }

        /// <summary>
        /// Sets the pulse output mode for the flattened axis id; outmode goes through unchanged.
        /// </summary>
        public ushort set_pulse_outmode(ushort CardNo, ushort axis, ushort outmode)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_set_pulse_outmode(axisId, outmode);
        }

        /// <summary>
        /// Reads the pulse output mode for the flattened axis id into outmode.
        /// </summary>
        public ushort get_pulse_outmode(ushort CardNo, ushort axis, ref ushort outmode)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_get_pulse_outmode(axisId, ref outmode);
        }

        /// <summary>
        /// Starts a point move of Dist on the flattened axis. posi_mode is forwarded as it is, so
        /// its meaning is the native one.
        /// </summary>
        public ushort pmove(ushort CardNo, ushort axis, int Dist, ushort posi_mode)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_pmove(axisId, Dist, posi_mode);
        }

        /// <summary>
        /// Starts a continuous move in direction dir at speed vel on the flattened axis.
        /// </summary>
        public ushort vmove(ushort CardNo, ushort axis, ushort dir, double vel)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_vmove(axisId, dir, vel);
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
        /// Changes the target of the move in progress. posi_mode is not passed on, so dist goes to
        /// the native call as it is, whatever mode the caller asks for.
        /// </summary>
        public ushort reset_target_position(ushort CardNo, ushort axis, int dist, ushort posi_mode)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_reset_target_position(axisId, dist);
        }

        /// <summary>
        /// Only the new speed is sent; Taccdec is not passed on, so the ramp time stays whatever
        /// the card already uses.
        /// </summary>
        public ushort change_speed(ushort CardNo, ushort axis, double Curr_Vel, double Taccdec)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_change_speed(axisId, Curr_Vel);
        }

        /// <summary>
        /// Builds a flattened id for each of the first axisNum entries of axisList; for example
        /// card 1 with axes {0, 1} gives {12, 13}. axisList and DistList must each hold at least
        /// axisNum entries, or the loops throw IndexOutOfRangeException. With axisNum 0, empty
        /// arrays are sent. crd is not used.
        /// </summary>
        public ushort line_multicoor(ushort CardNo, ushort crd, ushort axisNum, ushort[] axisList, int[] DistList, ushort posi_mode)
        {
            UInt16[] arrayAxis = new ushort[axisNum];
            int i = 0; 
            for (; i < axisNum; i++)
            {
                arrayAxis[i] = (UInt16)(CardNo * m_axisNum + axisList[i]);
            }

            // Copies only the first axisNum distances, so the array sent to the native call has
            // exactly axisNum entries even when DistList is longer.
            int[] distArray = new int[axisNum];
            for (int j = 0; j < axisNum;j++)
            {
                distArray[j] = DistList[j];
            }
              // Sends the axis count, the flattened ids and the distances together; posi_mode goes
              // through unchanged.
              return (ushort)DMC2C80.d2c80_lineN(axisNum, arrayAxis, distArray, posi_mode);
        }

        /// <summary>
        /// Chooses the native call by posi_mode: 0 selects d2c80_rel_arc_move, and any other value
        /// selects d2c80_arc_move. AxisList is passed as given, not flattened with CardNo, and
        /// neither CardNo nor crd reaches the native call, so the axis numbers must already be the
        /// ones the native function expects.
        /// </summary>
        public ushort arc_move_multicoor(ushort CardNo, ushort crd, ushort[] AxisList, int[] Target_Pos, int[] Cen_Pos, ushort Arc_Dir, ushort posi_mode)
        {
            if (posi_mode == 0)
            {
                return (ushort)DMC2C80.d2c80_rel_arc_move(AxisList, Target_Pos, Cen_Pos, Arc_Dir);
            }
            else
            {
                return (ushort)DMC2C80.d2c80_arc_move(AxisList, Target_Pos, Cen_Pos, Arc_Dir);
            }
        }

        /// <summary>
        /// The double filter is cast to UInt16, which drops the fraction, so 2.7 is sent as 2.
        /// </summary>
        public ushort set_home_pin_logic(ushort CardNo, ushort axis, ushort org_logic, double filter)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_config_HOME_PIN_logic(axisId, org_logic, (UInt16)filter);
        }

        /// <summary>
        /// The filter comes back as a 16-bit integer and is widened to double, so a fractional
        /// value written through set_home_pin_logic reads back truncated.
        /// </summary>
        public ushort get_home_pin_logic(ushort CardNo, ushort axis, ref ushort org_logic, ref double filter)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            UInt16 filterIn = 0;
            UInt16 res = (ushort)DMC2C80.d2c80_get_config_HOME_PIN_logic(axisId, ref org_logic, ref filterIn);
            filter = (double)filterIn;
            return res;
        }

        /// <summary>
        /// Stores direction, speed, mode and EZ count for the flattened axis. home_move later
        /// starts homing using this stored configuration.
        /// </summary>
        public ushort set_homemode(ushort CardNo, ushort axis, ushort home_dir, double vel, ushort mode, ushort EZ_count)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_config_home_mode(axisId, home_dir, vel, mode, EZ_count);
        }

        /// <summary>
        /// Reads the homing configuration for the flattened axis into all four ref values.
        /// </summary>
        public ushort get_homemode(ushort CardNo, ushort axis, ref ushort home_dir, ref double vel, ref ushort home_mode, ref ushort Z_count)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_get_config_home_mode(axisId, ref home_dir, ref vel, ref home_mode, ref Z_count);
        }

        /// <summary>
        /// home_mode is not passed on; the homing runs with whatever mode set_homemode last stored
        /// for this flattened axis.
        /// </summary>
        public ushort home_move(ushort CardNo, ushort axis, ushort home_mode)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_home_move(axisId);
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

        /// <summary>
        /// Sends inmode and multi for the flattened axis; vh is not passed on.
        /// </summary>
        public ushort set_handwheel_inmode(ushort CardNo, ushort axis, ushort inmode, int multi, double vh)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_set_handwheel_inmode(axisId, inmode, multi);
        }

        /// <summary>
        /// The native call returns one double, which is written to both outputs: vh gets it as it
        /// is, and multi gets it truncated toward zero, so 2.5 gives vh 2.5 and multi 2.
        /// </summary>
        public ushort get_handwheel_inmode(ushort CardNo, ushort axis, ref ushort inmode, ref int multi, ref double vh)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            double console = 0;
            ushort res = (ushort)DMC2C80.d2c80_get_handwheel_inmode(axisId, ref inmode, ref console);
            vh = console;
            multi = (int)console;
            return res ;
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
        /// Starts handwheel-driven motion on the flattened axis, using the input mode set by
        /// set_handwheel_inmode.
        /// </summary>
        public ushort handwheel_move(ushort CardNo, ushort axis)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_handwheel_move(axisId);
        }

        /// <summary>
        /// Sets the encoder counter input mode for the flattened axis.
        /// </summary>
        public ushort set_counter_inmode(ushort CardNo, ushort axis, ushort mode)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_counter_config(axisId, mode);
        }

        /// <summary>
        /// Reads the encoder counter input mode for the flattened axis into mode.
        /// </summary>
        public ushort get_counter_inmode(ushort CardNo, ushort axis, ref ushort mode)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_get_counter_config(axisId, ref mode);
        }

        /// <summary>
        /// Returns the raw native encoder count as int, with no status code; a failure cannot be
        /// told apart from a real count.
        /// </summary>
        public int get_encoder(ushort CardNo, ushort axis)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return DMC2C80.d2c80_get_encoder(axisId);
        }

        /// <summary>
        /// Overwrites the encoder count of the flattened axis with encoder_value.
        /// </summary>
        public ushort set_encoder(ushort CardNo, ushort axis, int encoder_value)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_set_encoder(axisId, encoder_value);
        }

        /// <summary>
        /// Only logic and mode reach the card; the filter argument is not passed on.
        /// </summary>
        public ushort set_ez_mode(ushort CardNo, ushort axis, ushort ez_logic, ushort ez_mode, double filter)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_config_EZ_PIN(axisId, ez_logic, ez_mode);
        }

        /// <summary>
        /// filter is not read from the card and keeps the caller's value.
        /// </summary>
        public ushort get_ez_mode(ushort CardNo, ushort axis, ref ushort ez_logic, ref ushort ez_mode, ref double filter)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_get_config_EZ_PIN(axisId, ref ez_logic, ref ez_mode);
        }

        /// <summary>
        /// Same pattern as set_ez_mode: logic and mode are sent for the flattened axis, and filter
        /// is not passed on.
        /// </summary>
        public ushort set_ltc_mode(ushort CardNo, ushort axis, ushort ltc_logic, ushort ltc_mode, double filter)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_config_LTC_PIN(axisId, ltc_logic, ltc_mode);
        }

        /// <summary>
        /// filter keeps the caller's value; only logic and mode are read back.
        /// </summary>
        public ushort get_ltc_mode(ushort CardNo, ushort axis, ref ushort ltc_logic, ref ushort ltc_mode, ref double filter)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_get_config_LTC_PIN(axisId, ref ltc_logic, ref ltc_mode);
        }

        /// <summary>
        /// Latch mode is card-wide: only CardNo and latch_mode are sent, and latch_source and
        /// latch_channel are not passed on.
        /// </summary>
        public ushort set_latch_mode(ushort CardNo, ushort axis, ushort latch_mode, ushort latch_source, ushort latch_channel)
        {
            return (ushort)DMC2C80.d2c80_config_latch_mode(CardNo, latch_mode);
        }

        /// <summary>
        /// Fills only latch_mode; latch_source and latch_channel keep the caller's values.
        /// </summary>
        public ushort get_latch_mode(ushort CardNo, ushort axis, ref ushort latch_mode, ref ushort latch_source, ref ushort latch_channel)
        {
            return (ushort)DMC2C80.d2c80_get_config_latch_mode(CardNo, ref latch_mode);
        }

        /// <summary>
        /// Unlike the latch flag, the latch value is read per axis, using the flattened id, and is
        /// returned as the raw int.
        /// </summary>
        public int get_latch_value(ushort CardNo, ushort axis)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return DMC2C80.d2c80_get_latch_value(axisId);
        }

        /// <summary>
        /// The latch flag is card-wide, so axis does not change the result.
        /// </summary>
        public ushort get_latch_flag(ushort CardNo, ushort axis)
        {
            return (ushort)DMC2C80.d2c80_get_latch_flag(CardNo);
        }

        /// <summary>
        /// Clears the card-wide latch flag, which affects every axis on the card.
        /// </summary>
        public ushort reset_latch_flag(ushort CardNo, ushort axis)
        {
            return (ushort)DMC2C80.d2c80_reset_latch_flag(CardNo);
        }

        /// <summary>
        /// Position compare is card-wide. axis is sent as the raw axis number, not the flattened
        /// id. queue is not passed on.
        /// </summary>
        public ushort compare_set_config(ushort CardNo, ushort axis, ushort enable, ushort cmp_source, ushort queue)
        {
            return (ushort)DMC2C80.d2c80_compare_config(CardNo, enable, axis, cmp_source);
        }

        /// <summary>
        /// axis is a value parameter, so whatever the native call writes into it is lost when the
        /// method returns. Only enable and cmp_source reach the caller.
        /// </summary>
        public ushort compare_get_config(ushort CardNo, ushort axis, ref ushort enable, ref ushort cmp_source, ushort queue)
        {
            return (ushort)DMC2C80.d2c80_compare_get_config(CardNo, ref enable, ref axis, ref cmp_source);
        }

        /// <summary>
        /// Clears the card's whole compare point list; axis and queue are not passed on.
        /// </summary>
        public ushort compare_clear_points(ushort CardNo, ushort axis, ushort queue)
        {
            return (ushort)DMC2C80.d2c80_compare_clear_points(CardNo);
        }

        /// <summary>
        /// actpara is cast from uint to int unchecked, so values above int.MaxValue turn negative:
        /// 3000000000 is sent as -1294967296. axis and queue are not passed on.
        /// </summary>
        public ushort compare_add_point(ushort CardNo, ushort axis, int pos, ushort dir, ushort action, uint actpara, ushort queue)
        {
            return (ushort)DMC2C80.d2c80_compare_add_point(CardNo, pos, dir, action, (int)actpara);
        }

        /// <summary>
        /// The native call returns the position itself, which goes into pos; the method always
        /// returns 0.
        /// </summary>
        public ushort compare_get_current_point(ushort CardNo, ushort axis, ref int pos, ushort queue)
        {
            pos = DMC2C80.d2c80_compare_get_current_point(CardNo);
            return 0;
        }

        /// <summary>
        /// The count of compare points already passed goes into pointNum, and the method always
        /// returns 0.
        /// </summary>
        public ushort compare_get_points_runned(ushort CardNo, ushort axis, ref int pointNum, ushort queue)
        {
            pointNum = DMC2C80.d2c80_compare_get_points_runned(CardNo);
            return 0;
        }

        /// <summary>
        /// The count of compare points still queued goes into pointNum, and the method always
        /// returns 0.
        /// </summary>
        public ushort compare_get_points_remained(ushort CardNo, ushort axis, ref int pointNum, ushort queue)
        {
            pointNum = DMC2C80.d2c80_compare_get_points_remained(CardNo);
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
        /// General inputs are addressed by card and bit number, not by flattened axis id.
        /// </summary>
        public ushort read_inbit(ushort CardNo, ushort bitno)
        {
            return (ushort)DMC2C80.d2c80_read_inbit(CardNo, bitno);
        }

        /// <summary>
        /// Sets one output bit of the card to on_off.
        /// </summary>
        public ushort write_outbit(ushort CardNo, ushort bitno, ushort on_off)
        {
            return (ushort)DMC2C80.d2c80_write_outbit(CardNo, bitno, on_off);
        }

        /// <summary>
        /// Reads back the state of one output bit of the card.
        /// </summary>
        public ushort read_outbit(ushort CardNo, ushort bitno)
        {
            return (ushort)DMC2C80.d2c80_read_outbit(CardNo, bitno);
        }

        /// <summary>
        /// portno is not passed on, so every port number reads the card's single input port.
        /// </summary>
        public uint read_inport(ushort CardNo, ushort portno)
        {
            return (uint)DMC2C80.d2c80_read_inport(CardNo);
        }

        /// <summary>
        /// portno is not passed on, so every port number reads the card's single output port.
        /// </summary>
        public uint read_outport(ushort CardNo, ushort portno)
        {
            return (uint)DMC2C80.d2c80_read_outport(CardNo);
        }

        /// <summary>
        /// IoMask is not passed on: outport_val is written to the whole port, so bits outside the
        /// intended mask are also set or cleared.
        /// </summary>
        public ushort write_outport(ushort CardNo, uint IoMask, uint outport_val)
        {
            return (ushort)DMC2C80.d2c80_write_outport(CardNo, outport_val);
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
        /// Configures the in-position input of the flattened axis; enable and logic go through
        /// unchanged.
        /// </summary>
        public ushort set_inp_mode(ushort CardNo, ushort axis, ushort enable, ushort inp_logic)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_config_INP_PIN(axisId, enable, inp_logic);
        }

        public ushort get_inp_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort inp_logic)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_get_config_INP_PIN(axisId, ref enable, ref inp_logic);
        }

        /// <summary>
        /// Passes all ERC settings (enable, logic, width, off time) for the flattened axis.
        /// </summary>
        public ushort set_erc_mode(ushort CardNo, ushort axis, ushort enable, ushort erc_logic, ushort erc_width, ushort erc_off_time)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_config_ERC_PIN(axisId, enable, erc_logic, erc_width, erc_off_time);
        }

        public ushort get_erc_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort erc_logic, ref ushort erc_width, ref ushort erc_off_time)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_get_config_ERC_PIN(axisId, ref enable, ref erc_logic, ref erc_width, ref erc_off_time);
        }

        /// <summary>
        /// Passes enable, logic and alarm action for the flattened axis.
        /// </summary>
        public ushort set_alm_mode(ushort CardNo, ushort axis, ushort enable, ushort alm_logic, ushort alm_action)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_config_ALM_PIN(axisId, enable, alm_logic, alm_action);
        }

        public ushort get_alm_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort alm_logic, ref ushort alm_action)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_get_config_ALM_PIN(axisId, ref enable, ref alm_logic, ref alm_action);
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

        /// <summary>
        /// Returns the native speed as a double with no status code.
        /// </summary>
        public double read_current_speed(ushort CardNo, ushort axis)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return DMC2C80.d2c80_read_current_speed(axisId);
        }

        /// <summary>
        /// Returns the command position of the flattened axis as the raw int, with no status code.
        /// </summary>
        public int get_position(ushort CardNo, ushort axis)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return DMC2C80.d2c80_get_position(axisId);
        }

        /// <summary>
        /// Overwrites the position counter of the flattened axis with current_position.
        /// </summary>
        public ushort set_position(ushort CardNo, ushort axis, int current_position)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_set_position(axisId, current_position);
        }

        /// <summary>
        /// Returns the native done-state of the flattened axis cast to ushort; the meaning of its
        /// values is the native one.
        /// </summary>
        public ushort check_done(ushort CardNo, ushort axis)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (ushort)DMC2C80.d2c80_check_done(axisId);
        }

        public ushort check_done_multicoor(ushort CardNo, ushort crd)
        {
            return 0;
        }

        /// <summary>
        /// The native status is first cast to 16 bits, and then only bits 0 to 8 (mask 0x1FF) are
        /// copied into the result, so bits 9 to 15 always read 0. For example 0x0305 becomes
        /// 0x0105.
        /// </summary>
        public ushort axis_io_status(ushort CardNo, ushort axis)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            UInt16 tempValue = (ushort)(DMC2C80.d2c80_axis_io_status(axisId));
            // Starts with no bits set; each test below copies one status bit into the same
            // position.
            UInt16 res = 0;
            if ((tempValue & 0x01) != 0)
            {
                res = (UInt16)(res | 0x01);
            }
            if ((tempValue & 0x02) != 0)
            {
                res = (UInt16)(res | 0x02);
            }
            if ((tempValue & 0x04) != 0)
            {
                res = (UInt16)(res | 0x04);
            }
            if ((tempValue & 0x08) != 0)
            {
                res = (UInt16)(res | 0x08);
            }
            if ((tempValue & 0x10) != 0)
            {
                res = (UInt16)(res | 0x10);
            }
            if ((tempValue & 0x20) != 0)
            {
                res = (UInt16)(res | 0x20);
            }
            if ((tempValue & 0x40) != 0)
            {
                res = (UInt16)(res | 0x40);
            }
            if ((tempValue & 0x80) != 0)
            {
                res = (UInt16)(res | 0x80);
            }
            // 0x100 is the highest bit copied; adding another bit position here widens what
            // callers can see.
            if ((tempValue & 0x100) != 0)
            {
                res = (UInt16)(res | 0x100);
            }
            return res;
        }

        /// <summary>
        /// stop_mode 0 makes a decelerating stop using dec. Any other value makes an immediate
        /// stop, and dec is not used.
        /// </summary>
        public ushort stop(ushort CardNo, ushort axis, ushort stop_mode, double dec)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            if (stop_mode == 0)
            {
                return (ushort)DMC2C80.d2c80_decel_stop(axisId, dec);
            }
            else
            {
                return (ushort)DMC2C80.d2c80_imd_stop(axisId);
            }
        }

        public ushort stop_multicoor(ushort CardNo, ushort crd, ushort stop_mode)
        {
            return 0;
        }

        /// <summary>
        /// d2c80_emg_stop takes no arguments, so CardNo has no effect on what is stopped.
        /// </summary>
        public ushort emg_stop(ushort CardNo)
        {
            return (ushort)DMC2C80.d2c80_emg_stop();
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

        /// <summary>
        /// Backlash is set per flattened axis. The native result is cast to short, matching this
        /// method's short return type, rather than to ushort.
        /// </summary>
        public short set_backlash(ushort CardNo, ushort axis, int backlash)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (short)DMC2C80.d2c80_set_backlash(axisId, backlash);
        }

        /// <summary>
        /// Reads the backlash of the flattened axis into backlash and returns the native code cast
        /// to short.
        /// </summary>
        public short get_backlash(ushort CardNo, ushort axis, ref int backlash)
        {
            UInt16 axisId = (UInt16)(CardNo * m_axisNum + axis);
            return (short)DMC2C80.d2c80_get_backlash(axisId, ref backlash);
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

        public short conti_set_blend(ushort CardNo, ushort Crd, ushort enable)
        {
            return 0;
        }
    }
}
