/*
 * Declares a COM-exposed contract for driving motion-control cards through one flat set of calls.
 * It covers card lifecycle and version queries, per-axis configuration, single-axis and
 * interpolated moves, homing, handwheel, latch and compare, digital and CAN I/O, buffered
 * continuous-path lists, and PWM and DA output. Almost every member takes the card number first,
 * then an axis or coordinate-system index, then its values. Configuration mostly comes as
 * set_/get_ pairs in which the getter repeats the setter's value parameters as ref outputs.
 * Multi-axis calls pass a count together with parallel arrays.
 */
using System;
using System.Runtime.InteropServices;

namespace FenroFen
{
    /// <summary>
    /// ComVisible and the Guid fix the interface identity that COM clients bind to. Each DispId is
    /// the number a late-bound client dispatches on, so every id must stay unique and unchanged
    /// even when members are reordered or added.
    /// </summary>
    [ComVisible(true), Guid("B0FCB477-09BF-450e-B239-E7B8F7E2E9D8")]
    public interface IDMCCard<T> {
        /// <summary>
        /// board_init, board_close and board_reset take no card number, unlike nearly every other
        /// member.
        /// </summary>
        [DispId(1)]
        ushort board_init();
        [DispId(2)]
        ushort board_close();
        /// <summary>
        /// CardNo is passed by ref here, so the call can hand a value back through it. The two
        /// arrays are passed by value: the callee can fill their elements but cannot replace or
        /// resize them, so the caller chooses their lengths.
        /// </summary>
        [DispId(3)]
        ushort get_CardInfList(ref ushort CardNo, uint[] CardTypeList, ushort[] CardIdList);
        [DispId(4)]
        ushort get_card_version(ushort CardNo, ref uint CardVersion);
        [DispId(5)]
        ushort get_card_soft_version(ushort CardNo, ref uint FirmID, ref uint SubFirmID);
        /// <summary>
        /// Only the library version query takes no card number. The other version queries name a
        /// card and return their values through ref parameters.
        /// </summary>
        [DispId(6)]
        ushort get_card_lib_version(ref uint LibVer);
        [DispId(7)]
        ushort get_total_axes(ushort CardNo, ref uint TotalAxis);
        [DispId(8)]
        ushort set_AxisIoMap(ushort CardNo, ushort Axis, ushort IoType, ushort MapIoType, ushort MapIoIndex, double Filter);
        /// <summary>
        /// Mirrors set_AxisIoMap: IoType stays an input that picks which mapping to read, and the
        /// remaining three values come back by ref.
        /// </summary>
        [DispId(9)]
        ushort get_AxisIoMap(ushort CardNo, ushort Axis, ushort IoType, ref ushort MapIoType, ref ushort MapIoIndex, ref double Filter);
        [DispId(10)]
        ushort download_configfile(ushort CardNo, string FileName);
        /// <summary>
        /// N_limit and P_limit are int, the same integer position type that pmove takes for Dist.
        /// </summary>
        [DispId(11)]
        ushort set_softlimit(ushort CardNo, ushort axis, ushort enable, ushort source_sel, ushort SL_action, int N_limit, int P_limit);
        [DispId(12)]
        ushort get_softlimit(ushort CardNo, ushort axis, ref ushort enable, ref ushort source_sel, ref ushort SL_action, ref int N_limit, ref int P_limit);
        [DispId(13)]
        ushort set_el_mode(ushort CardNo, ushort axis, ushort enable, ushort el_logic, ushort el_mode);
        [DispId(14)]
        ushort get_el_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort el_logic, ref ushort el_mode);
        [DispId(15)]
        ushort set_emg_mode(ushort CardNo, ushort axis, ushort enable, ushort emg_logic);
        [DispId(16)]
        ushort get_emg_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort emg_logic);
        [DispId(17)]
        ushort set_dstp_mode(ushort CardNo, ushort axis, ushort enable, ushort logic, uint time);
        [DispId(18)]
        ushort get_dstp_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort logic, ref uint time);
        /// <summary>
        /// Profile speeds and times are doubles here. set_st_profile further down uses int for its
        /// Tsacc and Tsdec values.
        /// </summary>
        [DispId(19)]
        ushort set_profile(ushort CardNo, ushort axis, double Min_Vel, double Max_Vel, double Tacc, double Tdec, double stop_vel);
        [DispId(20)]
        ushort get_profile(ushort CardNo, ushort axis, ref double Min_Vel, ref double Max_Vel, ref double Tacc, ref double Tdec, ref double stop_vel);
        [DispId(21)]
        ushort set_s_profile(ushort CardNo, ushort axis, ushort s_mode, double s_para);
        /// <summary>
        /// s_mode is passed by value, so it acts as a selector for which setting to read, and only
        /// s_para comes back by ref.
        /// </summary>
        [DispId(22)]
        ushort get_s_profile(ushort CardNo, ushort axis, ushort s_mode, ref double s_para);
        /// <summary>
        /// The Crd index takes the place of an axis, so this profile applies to a coordinate
        /// system. s_para comes first here, unlike the order used by set_s_profile.
        /// </summary>
        [DispId(23)]
        ushort set_vector_profile_multicoor(ushort CardNo, ushort Crd, double s_para, double Min_Vel, double Max_Vel, double Tacc, double Tdec, double Stop_Vel);
        [DispId(24)]
        ushort get_vector_profile_multicoor(ushort CardNo, ushort Crd, ref double s_para, ref double Min_Vel, ref double Max_Vel, ref double Tacc, ref double Tdec, ref double Stop_Vel);
        [DispId(25)]
        ushort set_pulse_outmode(ushort CardNo, ushort axis, ushort outmode);
        [DispId(26)]
        ushort get_pulse_outmode(ushort CardNo, ushort axis, ref ushort outmode);
        /// <summary>
        /// pmove takes an int distance together with posi_mode, while vmove below takes a direction
        /// and a double velocity and no distance.
        /// </summary>
        [DispId(27)]
        ushort pmove(ushort CardNo, ushort axis, int Dist, ushort posi_mode);
        [DispId(28)]
        ushort vmove(ushort CardNo, ushort axis, ushort dir, double vel);
        /// <summary>
        /// count is passed apart from the arrays and cannot be checked against their lengths by the
        /// signature, so keep count consistent with pTime, pPos and pVel. The PvtTable variants
        /// that follow share this pattern.
        /// </summary>
        [DispId(29)]
        ushort PvtTable(ushort CardNo, ushort iaxis, uint count, double[] pTime, int[] pPos, double[] pVel);
        [DispId(30)]
        ushort PvtTablePercent(ushort CardNo, ushort iaxis, uint count, double[] pTime, int[] pPos, double[] pPercent);
        [DispId(31)]
        ushort PvtTableComplete(ushort CardNo, ushort iaxis, uint count, double[] pTime, int[] pPos, double velBegin, double velEnd);
        [DispId(32)]
        ushort PttTable(ushort CardNo, ushort iaxis, uint count, double[] pTime, int[] pPos);
        /// <summary>
        /// AxisNum gives how many entries of AxisList to use, so the array needs at least that many
        /// elements.
        /// </summary>
        [DispId(33)]
        ushort PvtMove(ushort CardNo, ushort AxisNum, ushort[] AxisList);
        /// <summary>
        /// DispId 113 sits among the low ids. Dispatch goes by number and not by position in the
        /// source, so declaration order has no effect on clients.
        /// </summary>
        [DispId(113)]
        ushort PtsTable(ushort CardNo, ushort iaxis, uint count, double[] pTime, int[] pPos, double[] pPercent);
        [DispId(114)]
        ushort PvtsTable(ushort CardNo, ushort iaxis, uint count, double[] pTime, int[] pPos, double velBegin, double velEnd);
        [DispId(34)]
        ushort reset_target_position(ushort CardNo, ushort axis, int dist, ushort posi_mode);
        /// <summary>
        /// change_speed takes a new velocity plus a time for the change. stop further down takes a
        /// deceleration instead.
        /// </summary>
        [DispId(35)]
        ushort change_speed(ushort CardNo, ushort axis, double Curr_Vel, double Taccdec);
        /// <summary>
        /// line_multicoor takes an explicit axis count, while arc_move_multicoor below takes its
        /// arrays without one, so their expected lengths are not stated in the signature.
        /// </summary>
        [DispId(36)]
        ushort line_multicoor(ushort CardNo, ushort crd, ushort axisNum, ushort[] axisList, int[] DistList, ushort posi_mode);
        [DispId(37)]
        ushort arc_move_multicoor(ushort CardNo, ushort crd, ushort[] AxisList, int[] Target_Pos, int[] Cen_Pos, ushort Arc_Dir, ushort posi_mode);
        [DispId(38)]
        ushort set_home_pin_logic(ushort CardNo, ushort axis, ushort org_logic, double filter);
        [DispId(39)]
        ushort get_home_pin_logic(ushort CardNo, ushort axis, ref ushort org_logic, ref double filter);
        /// <summary>
        /// The setter's mode and EZ_count match the getter's home_mode and Z_count by position,
        /// even though the names differ.
        /// </summary>
        [DispId(40)]
        ushort set_homemode(ushort CardNo, ushort axis, ushort home_dir, double vel, ushort mode, ushort EZ_count);
        [DispId(41)]
        ushort get_homemode(ushort CardNo, ushort axis, ref ushort home_dir, ref double vel, ref ushort home_mode, ref ushort Z_count);
        /// <summary>
        /// home_move takes a mode value again, separately from the one stored by set_homemode.
        /// </summary>
        [DispId(42)]
        ushort home_move(ushort CardNo, ushort axis, ushort home_mode);
        [DispId(43)]
        ushort set_homelatch_mode(ushort CardNo, ushort axis, ushort enable, ushort logic, ushort source);
        [DispId(44)]
        ushort get_homelatch_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort logic, ref ushort source);
        /// <summary>
        /// The homelatch flag comes back as the return value and the latched position as an int
        /// return. The flag is cleared by its own reset call.
        /// </summary>
        [DispId(45)]
        ushort get_homelatch_flag(ushort CardNo, ushort axis);
        [DispId(46)]
        ushort reset_homelatch_flag(ushort CardNo, ushort axis);
        [DispId(47)]
        int get_homelatch_value(ushort CardNo, ushort axis);
        [DispId(48)]
        ushort set_handwheel_channel(ushort CardNo, ushort index);
        [DispId(49)]
        ushort get_handwheel_channel(ushort CardNo, ref ushort index);
        [DispId(50)]
        ushort set_handwheel_inmode(ushort CardNo, ushort axis, ushort inmode, int multi, double vh);
        [DispId(51)]
        ushort get_handwheel_inmode(ushort CardNo, ushort axis, ref ushort inmode, ref int multi, ref double vh);
        /// <summary>
        /// AxisNum and the two arrays travel together. In the getter, AxisNum is ref while the
        /// arrays are supplied by the caller for the callee to fill.
        /// </summary>
        [DispId(52)]
        ushort set_handwheel_inmode_extern(ushort CardNo, ushort inmode, ushort AxisNum, ushort[] AxisList, int[] multi);
        [DispId(53)]
        ushort get_handwheel_inmode_extern(ushort CardNo, ref ushort inmode, ref ushort AxisNum, ushort[] AxisList, int[] multi);
        [DispId(54)]
        ushort handwheel_move(ushort CardNo, ushort axis);
        [DispId(55)]
        ushort set_counter_inmode(ushort CardNo, ushort axis, ushort mode);
        [DispId(56)]
        ushort get_counter_inmode(ushort CardNo, ushort axis, ref ushort mode);
        /// <summary>
        /// get_encoder returns the count directly as an int, unlike set_encoder, which returns a
        /// ushort.
        /// </summary>
        [DispId(57)]
        int get_encoder(ushort CardNo, ushort axis);
        [DispId(58)]
        ushort set_encoder(ushort CardNo, ushort axis, int encoder_value);
        [DispId(59)]
        ushort set_ez_mode(ushort CardNo, ushort axis, ushort ez_logic, ushort ez_mode, double filter);
        [DispId(60)]
        ushort get_ez_mode(ushort CardNo, ushort axis, ref ushort ez_logic, ref ushort ez_mode, ref double filter);
        [DispId(61)]
        ushort set_ltc_mode(ushort CardNo, ushort axis, ushort ltc_logic, ushort ltc_mode, double filter);
        [DispId(62)]
        ushort get_ltc_mode(ushort CardNo, ushort axis, ref ushort ltc_logic, ref ushort ltc_mode, ref double filter);
        /// <summary>
        /// latch_mode, latch_source and latch_channel are read back together through
        /// get_latch_mode.
        /// </summary>
        [DispId(63)]
        ushort set_latch_mode(ushort CardNo, ushort axis, ushort latch_mode, ushort latch_source, ushort latch_channel);
        [DispId(64)]
        ushort get_latch_mode(ushort CardNo, ushort axis, ref ushort latch_mode, ref ushort latch_source, ref ushort latch_channel);
        /// <summary>
        /// As with the homelatch calls, the value and flag come back as return values, and the flag
        /// has its own reset call.
        /// </summary>
        [DispId(65)]
        int get_latch_value(ushort CardNo, ushort axis);
        [DispId(66)]
        ushort get_latch_flag(ushort CardNo, ushort axis);
        [DispId(67)]
        ushort reset_latch_flag(ushort CardNo, ushort axis);
        /// <summary>
        /// queue selects which compare queue a call acts on. The getters take queue by value as an
        /// input, alongside their ref outputs.
        /// </summary>
        [DispId(68)]
        ushort compare_set_config(ushort CardNo, ushort axis, ushort enable, ushort cmp_source, ushort queue);
        [DispId(69)]
        ushort compare_get_config(ushort CardNo, ushort axis, ref ushort enable, ref ushort cmp_source, ushort queue);
        [DispId(70)]
        ushort compare_clear_points(ushort CardNo, ushort axis, ushort queue);
        [DispId(71)]
        ushort compare_add_point(ushort CardNo, ushort axis, int pos, ushort dir, ushort action, uint actpara, ushort queue);
        [DispId(72)]
        ushort compare_get_current_point(ushort CardNo, ushort axis, ref int pos, ushort queue);
        [DispId(73)]
        ushort compare_get_points_runned(ushort CardNo, ushort axis, ref int pointNum, ushort queue);
        [DispId(74)]
        ushort compare_get_points_remained(ushort CardNo, ushort axis, ref int pointNum, ushort queue);
        [DispId(75)]
        ushort compare_set_config_extern(ushort CardNo, ushort enable, ushort cmp_source);
        [DispId(76)]
        ushort compare_get_config_extern(ushort CardNo, ref ushort enable, ref ushort cmp_source);
        [DispId(77)]
        ushort compare_clear_points_extern(ushort CardNo);
        /// <summary>
        /// The extern variant takes axis, pos and dir as parallel arrays with no count, and
        /// compare_get_current_point_extern returns positions into a caller-supplied int array.
        /// </summary>
        [DispId(78)]
        ushort compare_add_point_extern(ushort CardNo, ushort[] axis, int[] pos, ushort[] dir, ushort action, uint actpara);
        [DispId(79)]
        ushort compare_get_current_point_extern(ushort CardNo, int[] pos);
        [DispId(80)]
        ushort compare_get_points_runned_extern(ushort CardNo, ref int pointNum);
        [DispId(81)]
        ushort compare_get_points_remained_extern(ushort CardNo, ref int pointNum);
        /// <summary>
        /// Single bits are read and written as ushort, whole ports as uint. write_outport takes an
        /// IoMask alongside the value.
        /// </summary>
        [DispId(82)]
        ushort read_inbit(ushort CardNo, ushort bitno);
        [DispId(83)]
        ushort write_outbit(ushort CardNo, ushort bitno, ushort on_off);
        [DispId(84)]
        ushort read_outbit(ushort CardNo, ushort bitno);
        [DispId(85)]
        uint read_inport(ushort CardNo, ushort portno);
        [DispId(86)]
        uint read_outport(ushort CardNo, ushort portno);
        [DispId(87)]
        ushort write_outport(ushort CardNo, uint IoMask, uint outport_val);
        [DispId(88)]
        ushort IO_TurnOutDelay(ushort CardNo, ushort bitno, uint DelayTime);
        /// <summary>
        /// The I/O counter mode and filter are read back together by GetIoCountMode, and the count
        /// value has its own set/get pair.
        /// </summary>
        [DispId(89)]
        ushort SetIoCountMode(ushort CardNo, ushort bitno, ushort mode, uint filter);
        [DispId(90)]
        ushort GetIoCountMode(ushort CardNo, ushort bitno, ref ushort mode, ref uint filter);
        [DispId(91)]
        ushort SetIoCountValue(ushort CardNo, ushort bitno, uint CountValue);
        [DispId(92)]
        ushort GetIoCountValue(ushort CardNo, ushort bitno, ref uint CountValue);
        /// <summary>
        /// The inp, erc and alm setters each start with an enable value followed by a logic value.
        /// Their getters return the same fields by ref.
        /// </summary>
        [DispId(93)]
        ushort set_inp_mode(ushort CardNo, ushort axis, ushort enable, ushort inp_logic);
        [DispId(94)]
        ushort get_inp_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort inp_logic);
        [DispId(95)]
        ushort set_erc_mode(ushort CardNo, ushort axis, ushort enable, ushort erc_logic, ushort erc_width, ushort erc_off_time);
        [DispId(96)]
        ushort get_erc_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort erc_logic, ref ushort erc_width, ref ushort erc_off_time);
        [DispId(97)]
        ushort set_alm_mode(ushort CardNo, ushort axis, ushort enable, ushort alm_logic, ushort alm_action);
        [DispId(98)]
        ushort get_alm_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort alm_logic, ref ushort alm_action);
        [DispId(99)]
        ushort write_sevon_pin(ushort CardNo, ushort axis, ushort on_off);
        [DispId(100)]
        ushort read_rdy_pin(ushort CardNo, ushort axis);
        [DispId(101)]
        ushort write_erc_pin(ushort CardNo, ushort axis, ushort sel);
        /// <summary>
        /// read_current_speed returns a double directly. read_current_speed_unit further down
        /// returns its speed through a ref double and returns a short itself.
        /// </summary>
        [DispId(102)]
        double read_current_speed(ushort CardNo, ushort axis);
        /// <summary>
        /// get_position returns an int, matching the integer positions taken by pmove and
        /// set_position.
        /// </summary>
        [DispId(103)]
        int get_position(ushort CardNo, ushort axis);
        [DispId(104)]
        ushort set_position(ushort CardNo, ushort axis, int current_position);
        /// <summary>
        /// check_done works on one axis, check_done_multicoor on a coordinate system.
        /// </summary>
        [DispId(105)]
        ushort check_done(ushort CardNo, ushort axis);
        [DispId(106)]
        ushort check_done_multicoor(ushort CardNo, ushort crd);
        [DispId(107)]
        ushort axis_io_status(ushort CardNo, ushort axis);
        /// <summary>
        /// stop takes a deceleration value, stop_multicoor takes only a mode, and emg_stop takes
        /// only the card.
        /// </summary>
        [DispId(108)]
        ushort stop(ushort CardNo, ushort axis, ushort stop_mode, double dec);
        [DispId(109)]
        ushort stop_multicoor(ushort CardNo, ushort crd, ushort stop_mode);
        [DispId(110)]
        ushort emg_stop(ushort CardNo);
        /// <summary>
        /// LinkState returns its state through ref State rather than as the return value.
        /// </summary>
        [DispId(111)]
        ushort LinkState(ushort CardNo, ref ushort State);
        [DispId(112)]
        ushort board_reset();
        /// <summary>
        /// DispId 121 comes before 120 and 115 in the source. The ids need not be ordered, only
        /// unique.
        /// </summary>
        [DispId(121)]
        ushort get_CardIdList(ushort[] CardID);
        [DispId(120)]
        int get_address_time(ushort CardNo, ushort axis);
        [DispId(115)]
        int get_address_position(ushort CardNo, ushort axis);
        [DispId(116)]
        int get_address_speed(ushort CardNo, ushort axis);
        /// <summary>
        /// set_st_profile and the s_vmove and s_pmove calls that follow return uint, a different
        /// width from the set_profile, vmove and pmove group.
        /// </summary>
        [DispId(117)]
        uint set_st_profile(ushort CardNo, ushort axis, double Min_Vel, double Max_Vel, double Tacc, double Tdec, int Tsacc, int Tsdec, double stop_vel);
        [DispId(118)]
        uint s_vmove(ushort CardNo, ushort axis, ushort dir);
        [DispId(119)]
        uint s_pmove(ushort CardNo, ushort axis, int Dist, ushort posi_mode);
        [DispId(122)]
        int read_sevon_pin(ushort CardNo, ushort axis);
        [DispId(123)]
        int read_cmp_pin(ushort CardNo, ushort axis);
        [DispId(124)]
        uint write_cmp_pin(ushort CardNo, ushort axis, ushort on_off);
        /// <summary>
        /// set_pid and most later members return short. get_pid returns all seven tuning values by
        /// ref in the same order the setter takes them.
        /// </summary>
        [DispId(125)]
        short set_pid(ushort CardNo, ushort axis, double Kp, double Ki, double Kd, double Kvff, double Isat, double CoSat, double CutOffFre);
        [DispId(126)]
        short get_pid(ushort CardNo, ushort axis, ref double Kp, ref double Ki, ref double Kd, ref double Kvff, ref double Isat, ref double CoSat, ref double CutOffFre);
        [DispId(127)]
        short set_pos_error(ushort CardNo, ushort axis, int MaxPosError);
        [DispId(128)]
        short get_pos_error(ushort CardNo, ushort axis, ref int MaxPosError);
        [DispId(129)]
        short set_count_source(ushort CardNo, ushort axis, ushort CountSource);
        [DispId(130)]
        short get_count_source(ushort CardNo, ushort axis, ref ushort CountSource);
        /// <summary>
        /// set_crd assigns AxisNum axes from AxisList to coordinate system crd. get_crd takes
        /// AxisNum by value and a caller-allocated array that the callee can fill.
        /// </summary>
        [DispId(131)]
        short set_crd(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList);
        [DispId(132)]
        short get_crd(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList);
        /// <summary>
        /// The three arc forms differ only in how the arc is specified: a centre point, a radius,
        /// or a middle point. The helix forms add an int Lead.
        /// </summary>
        [DispId(133)]
        short arc_move_center(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int[] Cen_Pos, ushort Arc_Dir, ushort posi_mode);
        [DispId(134)]
        short arc_move_radius(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int Arc_Radius, ushort Arc_Dir, ushort posi_mode);
        [DispId(135)]
        short arc_move_3points(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int[] Mid_Pos, ushort posi_mode);
        [DispId(136)]
        short helix_move_center(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int[] Cen_Pos, ushort Arc_Dir, int Lead, ushort posi_mode);
        [DispId(137)]
        short helix_move_radius(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int Arc_Radius, ushort Arc_Dir, int Lead, ushort posi_mode);
        [DispId(138)]
        short helix_move_3points(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int[] Mid_Pos, int Lead, ushort posi_mode);
        [DispId(139)]
        short set_move_curve(ushort CardNo, ushort axis, ushort CurveType, double EvenTime);
        [DispId(140)]
        short get_move_curve(ushort CardNo, ushort axis, ref ushort CurveType, ref double EvenTime);
        [DispId(141)]
        short set_arc_limit(ushort CardNo, ushort Crd, ushort Enable, double MaxCenAcc, double MaxArcError);
        [DispId(142)]
        short get_arc_limit(ushort CardNo, ushort Crd, ref ushort Enable, ref double MaxCenAcc, ref double MaxArcError);
        /// <summary>
        /// The conti_ members work on a list for coordinate system Crd. It is opened with an axis
        /// list, started, paused, stopped or reset, and closed. remain_space and read_current_mark
        /// return ints for polling.
        /// </summary>
        [DispId(143)]
        short conti_open_list(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList);
        [DispId(144)]
        short conti_close_list(ushort CardNo, ushort Crd);
        [DispId(145)]
        short conti_reset_list(ushort CardNo, ushort Crd);
        [DispId(146)]
        short conti_stop_list(ushort CardNo, ushort Crd, ushort stop_mode);
        [DispId(147)]
        short conti_pause_list(ushort CardNo, ushort Crd);
        [DispId(148)]
        short conti_start_list(ushort CardNo, ushort Crd);
        [DispId(149)]
        int conti_remain_space(ushort CardNo, ushort Crd);
        [DispId(150)]
        int conti_read_current_mark(ushort CardNo, ushort Crd);
        /// <summary>
        /// Segment calls take the same AxisNum and AxisList shape as the list they are added to,
        /// with integer positions.
        /// </summary>
        [DispId(151)]
        short conti_line(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, int[] pPosList, ushort posi_mode);
        [DispId(152)]
        short conti_arc_move_center(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int[] Cen_Pos, ushort Arc_Dir, ushort posi_mode);
        [DispId(153)]
        short conti_arc_move_radius(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int Arc_Radius, ushort Arc_Dir, ushort posi_mode);
        [DispId(154)]
        short conti_arc_move_3points(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int[] Mid_Pos, ushort posi_mode);
        [DispId(155)]
        short conti_helix_move_center(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int[] Cen_Pos, ushort Arc_Dir, int Lead, ushort posi_mode);
        [DispId(156)]
        short conti_helix_move_radius(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int Arc_Radius, ushort Arc_Dir, int Lead, ushort posi_mode);
        [DispId(157)]
        short conti_helix_move_3points(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, int[] Target_Pos, int[] Mid_Pos, int Lead, ushort posi_mode);
        /// <summary>
        /// These calls insert output and delay actions into the list with a millisecond time given
        /// as a double.
        /// </summary>
        [DispId(158)]
        short conti_reverse_outbit(ushort CardNo, ushort Crd, ushort bitno, double ms_time);
        [DispId(159)]
        short conti_delay_outbit(ushort CardNo, ushort Crd, ushort bitno, ushort on_off, double ms_time);
        /// <summary>
        /// conti_delay is declared twice: this form takes only a time, and the DispId 188 form adds
        /// an int mark. The two differ in signature and DispId.
        /// </summary>
        [DispId(160)]
        short conti_delay(ushort CardNo, ushort Crd, double ms_time);
        [DispId(161)]
        short conti_change_speed_ratio(ushort CardNo, ushort Crd, double percent);
        /// <summary>
        /// LookaheadAcc is a double here, while conti_set_lookahead_Acc further down takes it as a
        /// uint.
        /// </summary>
        [DispId(162)]
        short conti_set_lookahead_mode(ushort CardNo, ushort Crd, ushort enable, int LookaheadSegments, double PathError, double LookaheadAcc);
        [DispId(163)]
        short conti_get_lookahead_mode(ushort CardNo, ushort Crd, ref ushort enable, ref int LookaheadSegments, ref double PathError, ref double LookaheadAcc);
        [DispId(164)]
        short conti_set_profile(ushort CardNo, ushort Crd, double Min_Vel, double Max_vel, double Tacc, double Tdec, double Stop_Vel);
        /// <summary>
        /// The _unit segments take double positions instead of int. They add an int mark, and the
        /// arc forms also add an int Circle.
        /// </summary>
        [DispId(165)]
        short conti_line_unit(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, double[] Target_Pos, ushort posi_mode, int mark);
        [DispId(166)]
        short conti_arc_move_center_unit(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, double[] Target_Pos, double[] Cen_Pos, ushort Arc_Dir, int Circle, ushort posi_mode, int mark);
        [DispId(167)]
        short conti_arc_move_radius_unit(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, double[] Target_Pos, double Arc_Radius, ushort Arc_Dir, int Circle, ushort posi_mode, int mark);
        [DispId(168)]
        short conti_arc_move_3points_unit(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, double[] Target_Pos, double[] Mid_Pos, int Circle, ushort posi_mode, int mark);
        /// <summary>
        /// conti_get_run_state returns its state as a short, with no ref output.
        /// </summary>
        [DispId(169)]
        short conti_get_run_state(ushort CardNo, ushort Crd);
        [DispId(170)]
        short conti_set_profile_unit(ushort CardNo, ushort Crd, double Min_Vel, double Max_vel, double Tacc, double Tdec, double Stop_Vel);
        /// <summary>
        /// set_can_state takes a node count, state and baud. get_can_state returns only the node
        /// count and state.
        /// </summary>
        [DispId(171)]
        short set_can_state(ushort CardNo, ushort NodeNum, ushort state, ushort baud);
        [DispId(172)]
        short get_can_state(ushort CardNo, ref ushort NodeNum, ref ushort state);
        [DispId(173)]
        short get_can_errcode(ushort CardNo, ref ushort Errcode);
        [DispId(174)]
        short write_can_outbit(ushort CardNo, ushort Node, ushort bitno, ushort on_off);
        /// <summary>
        /// CAN bit reads return short. Whole-port CAN reads and writes use uint values per Node.
        /// </summary>
        [DispId(175)]
        short read_can_outbit(ushort CardNo, ushort Node, ushort bitno);
        [DispId(176)]
        short read_can_inbit(ushort CardNo, ushort Node, ushort bitno);
        [DispId(177)]
        short write_can_outport(ushort CardNo, ushort Node, uint outport_val);
        [DispId(178)]
        uint read_can_outport(ushort CardNo, ushort Node);
        [DispId(179)]
        uint read_can_inport(ushort CardNo, ushort Node);
        /// <summary>
        /// set_pwm_output applies immediately, while conti_set_pwm_output takes a Crd and so
        /// targets a continuous list. Duty and frequency are doubles in both.
        /// </summary>
        [DispId(180)]
        short set_pwm_enable(ushort CardNo, ushort enable);
        [DispId(181)]
        short get_pwm_enable(ushort CardNo, ref ushort enable);
        [DispId(182)]
        short conti_set_pwm_output(ushort CardNo, ushort Crd, ushort pwm_no, double fDuty, double fFre);
        [DispId(183)]
        short set_pwm_output(ushort CardNo, ushort pwm_no, double fDuty, double fFre);
        [DispId(184)]
        short get_pwm_output(ushort CardNo, ushort pwm_no, ref double fDuty, ref double fFre);
        /// <summary>
        /// These three calls tie an output bit to the start or end of list motion, each with a
        /// value, an optional mode and a ReverseTime.
        /// </summary>
        [DispId(185)]
        short conti_delay_outbit_to_start(ushort CardNo, ushort Crd, ushort bitno, ushort on_off, double delay_value, ushort delay_mode, double ReverseTime);
        [DispId(186)]
        short conti_delay_outbit_to_stop(ushort CardNo, ushort Crd, ushort bitno, ushort on_off, double delay_time, double ReverseTime);
        [DispId(187)]
        short conti_ahead_outbit_to_stop(ushort CardNo, ushort Crd, ushort bitno, ushort on_off, double ahead_value, ushort ahead_mode, double ReverseTime);
        [DispId(188)]
        short conti_delay(ushort CardNo, ushort Crd, double delay_time, int mark);
        /// <summary>
        /// conti_wait_input takes its mark as long, while the other conti members that take a mark
        /// use int.
        /// </summary>
        [DispId(189)]
        short conti_wait_input(ushort CardNo, ushort Crd, ushort bitno, ushort on_off, double TimeOut, long mark);
        [DispId(190)]
        short conti_accurate_outbit_unit(ushort CardNo, ushort Crd, ushort cmp_no, ushort on_off, ushort map_axis, double abs_pos, ushort pos_source, double ReverseTime);
        [DispId(191)]
        short conti_write_outbit(ushort CardNo, ushort Crd, ushort bitno, ushort on_off, double ReverseTime);
        /// <summary>
        /// Backlash is an int amount, with a separate double time set through set_backlashTime.
        /// </summary>
        [DispId(192)]
        short set_backlash(ushort CardNo, ushort axis, int backlash);
        [DispId(193)]
        short get_backlash(ushort CardNo, ushort axis, ref int backlash);
        [DispId(194)]
        short set_backlashTime(ushort CardNo, ushort axis, double BacklashTime);
        [DispId(195)]
        short get_backlashTime(ushort CardNo, ushort axis, ref double BacklashTime);
        [DispId(196)]
        short set_latch_stop_time(ushort CardNo, ushort axis, int time);
        [DispId(197)]
        short get_latch_stop_time(ushort CardNo, ushort axis, ref int time);
        /// <summary>
        /// get_latch_flag_extern returns its flag directly. get_latch_value_extern adds an index to
        /// choose among latched values.
        /// </summary>
        [DispId(198)]
        short get_latch_flag_extern(ushort CardNo, ushort axis);
        [DispId(199)]
        int get_latch_value_extern(ushort CardNo, ushort axis, ushort index);
        /// <summary>
        /// SetLtcOutMode ties an output bit number to an axis's latch. GetLtcOutMode returns enable
        /// and bitno by ref.
        /// </summary>
        [DispId(200)]
        short SetLtcOutMode(ushort CardNo, ushort axis, ushort enable, ushort bitno);
        [DispId(201)]
        short GetLtcOutMode(ushort CardNo, ushort axis, ref ushort enable, ref ushort bitno);
        [DispId(202)]
        short set_move_vector_curve(ushort CardNo, ushort crd, ushort CurveType, double EvenTime);
        [DispId(203)]
        short get_move_vector_curve(ushort CardNo, ushort crd, ref ushort CurveType, ref double EvenTime);
        [DispId(204)]
        short conti_set_lookahead_Acc(ushort CardNo, ushort Crd, uint LookaheadAcc);
        [DispId(205)]
        short conti_get_lookahead_Acc(ushort CardNo, ushort Crd, ref uint LookaheadAcc);
        /// <summary>
        /// set_equiv takes a double per axis, and get_equiv returns it by ref.
        /// </summary>
        [DispId(206)]
        short set_equiv(ushort CardNo, ushort axis, double equiv);
        [DispId(207)]
        short get_equiv(ushort CardNo, ushort axis, ref double equiv);
        /// <summary>
        /// set_vector_profile_unit and get_vector_profile_unit omit the s_para that the _multicoor
        /// pair carries. The s setting has its own set_vector_s_profile pair.
        /// </summary>
        [DispId(208)]
        short set_vector_profile_unit(ushort CardNo, ushort Crd, double Min_Vel, double Max_Vel, double Tacc, double Tdec, double Stop_Vel);
        [DispId(209)]
        short get_vector_profile_unit(ushort CardNo, ushort Crd, ref double Min_Vel, ref double Max_Vel, ref double Tacc, ref double Tdec, ref double Stop_Vel);
        [DispId(210)]
        short set_vector_s_profile(ushort CardNo, ushort Crd, ushort s_mode, double s_para);
        [DispId(211)]
        short get_vector_s_profile(ushort CardNo, ushort Crd, ushort s_mode, ref double s_para);
        /// <summary>
        /// These non-list _unit moves take double positions like the conti _unit segments, but have
        /// no mark parameter.
        /// </summary>
        [DispId(212)]
        short line_unit(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, double[] Target_Pos, ushort posi_mode);
        [DispId(213)]
        short arc_move_center_unit(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, double[] Target_Pos, double[] Cen_Pos, ushort Arc_Dir, int Circle, ushort posi_mode);
        [DispId(214)]
        short arc_move_radius_unit(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, double[] Target_Pos, double Arc_Radius, ushort Arc_Dir, int Circle, ushort posi_mode);
        [DispId(215)]
        short arc_move_3points_unit(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList, double[] Target_Pos, double[] Mid_Pos, int Circle, ushort posi_mode);
        [DispId(216)]
        short read_current_speed_unit(ushort CardNo, ushort Axis, ref double current_speed);
        /// <summary>
        /// ratio is a double, and master_axis names another axis on the same card.
        /// </summary>
        [DispId(217)]
        short set_gear_follow_profile(ushort CardNo, ushort axis, ushort enable, ushort master_axis, double ratio);
        [DispId(218)]
        short get_gear_follow_profile(ushort CardNo, ushort axis, ref ushort enable, ref ushort master_axis, ref double ratio);
        /// <summary>
        /// download_firmware, like download_configfile, passes a file name string, but returns
        /// short instead of ushort.
        /// </summary>
        [DispId(219)]
        short download_firmware(ushort CardNo, string FileName);
        /// <summary>
        /// DA output has a card-wide enable pair, and per-channel voltage is set and read back as a
        /// double.
        /// </summary>
        [DispId(220)]
        short set_da_enable(ushort CardNo, ushort enable);
        [DispId(221)]
        short get_da_enable(ushort CardNo, ref ushort enable);
        [DispId(222)]
        short set_da_output(ushort CardNo, ushort channel, double Vout);
        [DispId(223)]
        short get_da_output(ushort CardNo, ushort channel, ref double Vout);
        /// <summary>
        /// conti_set_s_profile matches set_vector_s_profile in shape but targets the continuous
        /// list. conti_set_blend takes a single enable value.
        /// </summary>
        [DispId(224)]
        short conti_set_s_profile(ushort CardNo, ushort Crd, ushort s_mode, double s_para);
        [DispId(225)]
        short conti_set_blend(ushort CardNo, ushort Crd, ushort enable);
    }

}
