/*
 * Exposes a motion-control card through the IDMCCard<T> interface by forwarding most calls,
 * argument for argument, to the matching static LTDMC function and handing back its result.
 * Results are converted to the return type the interface fixes: many wrappers apply an unchecked
 * (ushort) cast, one applies (UInt32), and others pass short, Int32, UInt32 or double results back
 * as returned. The class has no fields. The only state it touches is the shared counter
 * GlobalVariables.m_inInit, which board_init raises and board_close lowers, so a close reaches the
 * card only while an init is outstanding. line_multicoor trims its arrays to axisNum entries, and
 * the vector profile pair handles the S-curve parameter before the speed profile.
 */
using System;
namespace FenroFen
{
    /// <summary>
    /// ClassInterfaceType.None stops COM interop from generating a class interface, so COM clients
    /// can reach the object only through the interfaces it implements. The fixed Guid gives the
    /// type a stable class identifier instead of one generated from the assembly and type name.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.Guid("EF365749-262D-448a-99E2-8DDEDDA9F271")]
    public class LTDMCCard<T> :IDMCCard<T> // 实现父类接口
    {
        #region MostBase
        /// <summary>
        /// Opens nothing. The card is only brought up when board_init is called, so constructing an
        /// instance changes neither the hardware nor the shared init counter.
        /// </summary>
        public LTDMCCard()// 构造函数初始化
        {

        }
        /// <summary>
        /// Raises the shared init counter before the native init, whatever that call returns, so
        /// even a failed init leaves one close that will reach the card. Calling this twice means
        /// two later board_close calls will each pass through to dmc_board_close.
        /// </summary>
        public ushort board_init()
        {
            GlobalVariables.m_inInit++;// 增加一个，否则有一个关不上
            // The native result goes through a conversion to ushort. Under C#'s default unchecked
            // context a negative code arrives wrapped, for example -1 as 65535 and -2 as 65534.
            // The same holds for every wrapper in this class that casts to ushort, so callers
            // comparing against negative codes must compare the wrapped values.
            return (ushort)LTDMC.dmc_board_init();
        }
        /// <summary>
        /// Balances board_init through the shared counter rather than closing unconditionally.
        /// Trace: init, init, then three closes takes m_inInit from 2 to 1 with a native close,
        /// from 1 to 0 with a native close, and the third close finds 0 and returns without
        /// touching the card.
        /// </summary>
        public ushort board_close()
        {
            // Only a positive counter lets the close through. The decrement happens before the
            // native close, so the counter drops even if that close then reports a failure, and a
            // retry of board_close may find the counter already at zero.
            if (GlobalVariables.m_inInit > 0)
            {
                GlobalVariables.m_inInit--;
                return (ushort)LTDMC.dmc_board_close();
            }
            else
            {
                // With no outstanding init this returns 0 without any native call, which a caller
                // cannot tell apart from a native close that itself returned 0.
                return 0;
            }
        }
        public ushort board_reset()
        {
            // Passes straight to the native reset and leaves GlobalVariables.m_inInit untouched,
            // so the pairing between board_init and board_close is unaffected by a reset.
            return (ushort)LTDMC.dmc_board_reset();
        }
        public ushort get_CardInfList(ref ushort CardNo, UInt32[] CardTypeList, ushort[] CardIdList)
        {
            // CardNo is passed by ref, so whatever dmc_get_CardInfList stores in it reaches the
            // caller's variable. The two arrays are handed over as the caller's own references and
            // are neither allocated nor sized here, so their length is entirely the caller's
            // choice.
            return (ushort)LTDMC.dmc_get_CardInfList(ref CardNo, CardTypeList, CardIdList);
        }

        // 控制卡版本控制及连接信息读取
        public ushort get_card_version(ushort CardNo, ref UInt32 CardVersion)
        {
            // Read-style wrappers like this one take the card number by value and the output by
            // ref. The caller's variable keeps its previous value unless the native function
            // writes it, so the returned code should be checked before the output is used.
            return (ushort)LTDMC.dmc_get_card_version(CardNo, ref CardVersion);
        }

        public ushort get_card_soft_version(ushort CardNo, ref UInt32 FirmID, ref UInt32 SubFirmID)
        {
            // Both identifiers come back through ref parameters from a single native call, passed
            // on in the same positions the wrapper receives them.
            return (ushort)LTDMC.dmc_get_card_soft_version(CardNo, ref FirmID, ref SubFirmID);
        }

        public ushort get_card_lib_version(ref UInt32 LibVer)
        {
            // Unlike the other version readers, this takes no card number, because the native call
            // is made without one. LibVer receives the value by ref.
            return (ushort)LTDMC.dmc_get_card_lib_version(ref LibVer);
        }

        public ushort get_total_axes(ushort CardNo, ref UInt32 TotalAxis)
        {
            // TotalAxis is written through ref as an unsigned 32-bit value, while axis parameters
            // elsewhere in this class are ushort, so a loop bounded by it needs a conversion.
            return (ushort)LTDMC.dmc_get_total_axes(CardNo, ref TotalAxis);
        }

        //IO重映射函数,GA-4xxx系列运动控制卡不支持该函数。
        public ushort set_AxisIoMap(ushort CardNo, ushort Axis, ushort IoType, ushort MapIoType,
                                                ushort MapIoIndex, Double Filter)
        {
            // Maps to dmc_set_axis_io_map, whose name differs from this wrapper's. Arguments are
            // forwarded in the order received, with no range checking, so invalid axis or IO
            // indices show up only in the returned code.
            return (ushort)LTDMC.dmc_set_axis_io_map(CardNo, Axis, IoType, MapIoType, MapIoIndex, Filter);
        }
        
        public ushort get_AxisIoMap(ushort CardNo, ushort Axis, ushort IoType, ref ushort MapIoType,
                                                                ref ushort MapIoIndex, ref Double Filter)
        {
            // Mirrors set_AxisIoMap. Axis and IoType select what to read and go by value, while
            // the three values the setter takes come back by ref in the same order, which allows a
            // read-modify-write round trip.
            return (ushort)LTDMC.dmc_get_axis_io_map(CardNo, Axis, IoType, ref MapIoType, ref MapIoIndex, ref Filter);
        }

        ////下载config文件
        public ushort download_configfile(ushort CardNo, string FileName)
        {
            // The file path is passed on as given. Nothing here checks that the file exists, so a
            // missing or unreadable file shows up only in the native result.
            return (ushort)LTDMC.dmc_download_configfile(CardNo, FileName);
        }

        //// 软限位函数设定,GA-4xxx系列运动控制卡不支持该函数。
        public ushort set_softlimit(ushort CardNo, ushort axis, ushort enable, ushort source_sel,
                                        ushort SL_action, Int32 N_limit, Int32 P_limit)
        {
            // Both limits are signed 32-bit values and are forwarded without being compared, so
            // nothing at this layer requires N_limit to lie below P_limit.
            return (ushort)LTDMC.dmc_set_softlimit(CardNo, axis, enable, source_sel, SL_action, N_limit, P_limit);
        }

        public ushort get_softlimit(ushort CardNo, ushort axis, ref ushort enable, ref ushort source_sel,
                                ref ushort SL_action, ref Int32 N_limit, ref Int32 P_limit)
        {
            // Follows the get/set pattern of this class: the axis selector goes in by value, and
            // every value that set_softlimit accepts comes back by ref in matching order.
            return (ushort)LTDMC.dmc_get_softlimit(CardNo, axis, ref enable, ref source_sel, ref SL_action, ref N_limit, ref P_limit);
        }
        // 设置或读取硬件限位参数
        public ushort set_el_mode(ushort CardNo, ushort axis, ushort enable, ushort el_logic, ushort el_mode)
        {
            // enable, el_logic and el_mode are forwarded as raw ushort codes. This layer defines
            // no named values for them, so their meaning comes entirely from the native library.
            return (ushort)LTDMC.dmc_set_el_mode(CardNo, axis, enable, el_logic, el_mode);
        }

        public ushort get_el_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort el_logic, ref ushort el_mode)
        {
            return (ushort)LTDMC.dmc_get_el_mode(CardNo, axis, ref enable, ref el_logic, ref el_mode);
        }

        //急停信号设定，应用举例 dmc_set_emg_mode( 0, 0, 1, 0 );设置轴0急停信号低电平有效
        public ushort set_emg_mode(ushort CardNo, ushort axis, ushort enable, ushort emg_logic)
        {
            return (ushort)LTDMC.dmc_set_emg_mode(CardNo, axis, enable, emg_logic);
        }

        public ushort get_emg_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort emg_logic)
        {
            return (ushort)LTDMC.dmc_get_emg_mode(CardNo, axis, ref enable, ref emg_logic);
        }

        //设定或读取减速停止信号EXD功能模式
        public ushort set_dstp_mode(ushort CardNo, ushort axis, ushort enable, ushort logic, UInt32 time)
        {
            // time is an unsigned 32-bit value, unlike the ushort flags beside it, so it can carry
            // larger values than any ushort parameter; get_dstp_mode returns it by ref as UInt32
            // too.
            return (ushort)LTDMC.dmc_set_dstp_mode(CardNo, axis, enable, logic, time);
        }
        public ushort get_dstp_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort logic, ref UInt32 time)
        {
            return (ushort)LTDMC.dmc_get_dstp_mode(CardNo, axis, ref enable, ref logic, ref time);
        }

        //连续插补设定速度指令(不支持DVP以及GA-4xxx系列运动控制卡)
        //插补调用全局变量g_profile.Max_Velocity ；
        //插补调用全局变量g_profile.Acc；
        //插补调用全局变量g_profile.Dec；

        //停止速度（拐点速度）：指定直线插补和圆弧插补拐点的最低速度，主要用来
        //保证轨迹圆滑。它不影响实际的插补运动速度，在实际工作中取较小的值
        //（推荐设置值小于50PPS）即可。

        //设置直线插补运行速度规划
        public ushort set_profile(ushort CardNo, ushort axis, double Min_Vel, double Max_Vel, double Tacc, double Tdec, double stop_vel)
        {
            // Per-axis speed profile: five doubles go to dmc_set_profile unchanged, with no check
            // here that Min_Vel is below Max_Vel or that the times are positive.
            return (ushort)LTDMC.dmc_set_profile(CardNo, axis, Min_Vel, Max_Vel, Tacc, Tdec, stop_vel);
        }
        public ushort get_profile(ushort CardNo, ushort axis, ref double Min_Vel, ref double Max_Vel, ref double Tacc, ref double Tdec, ref double stop_vel)
        {
            // Reads the five profile values back by ref, in the same order set_profile takes them,
            // so they can be passed straight back to set_profile.
            return (ushort)LTDMC.dmc_get_profile(CardNo, axis, ref Min_Vel, ref Max_Vel, ref Tacc, ref Tdec, ref stop_vel);
        }

        //设置直线插补运行S段规划
        //启动该功能后，直线插补运动的启动阶段和停止阶段将自动加入S段过程，使Vector插补运行中加速度连续变化
        public ushort set_s_profile(ushort CardNo, ushort axis, ushort s_mode, double s_para)
        {
            // s_mode is a selector passed by value. set_s_profile and get_s_profile both take it
            // that way, so a read must name the same mode that was written in order to see its
            // s_para.
            return (ushort)LTDMC.dmc_set_s_profile(CardNo, axis, s_mode, s_para);
        }

        public ushort get_s_profile(ushort CardNo, ushort axis, ushort s_mode, ref double s_para)
        {
            return (ushort)LTDMC.dmc_get_s_profile(CardNo, axis, s_mode, ref s_para);
        }

        /// <summary>
        /// Sets a coordinate-system profile in two native calls: the vector S-curve parameter
        /// first, then the speed profile. Only the second call's result is returned, so a failure
        /// in the S-curve call is not visible in the returned code.
        /// </summary>
        public ushort set_vector_profile_multicoor(ushort CardNo, ushort Crd,
                                                    Double s_para,
                                                    Double Min_Vel, Double Max_Vel,
                                                    Double Tacc, Double Tdec, Double Stop_Vel)
        {
            // The mode argument is fixed at 0, so callers of this wrapper can change s_para only
            // for that one mode. set_vector_s_profile, further down, accepts any mode.
            LTDMC.dmc_set_vector_s_profile(CardNo, Crd, 0, s_para);
            return (ushort)LTDMC.dmc_set_vector_profile_multicoor(CardNo, Crd, Min_Vel, Max_Vel, Tacc, Tdec, Stop_Vel);
        }
        public ushort get_vector_profile_multicoor(ushort CardNo, ushort Crd,
                                                    ref Double s_para,
                                                    ref Double Min_Vel, ref Double Max_Vel,
                                                    ref Double Tacc, ref Double Tdec, ref Double Stop_Vel)
        {
            // Reads in the same order the setter writes: s_para for mode 0 first, then the five
            // speed values. Again, only the second native result is returned.
            LTDMC.dmc_get_vector_s_profile(CardNo, Crd, 0, ref s_para);
            return (ushort)LTDMC.dmc_get_vector_profile_multicoor(CardNo, Crd, ref Min_Vel, ref Max_Vel,
                                                                        ref Tacc, ref Tdec, ref Stop_Vel);
        }

        //设置脉冲输出模式
        //功能:设置或读取脉冲输出方式。设置值需配置文件安装的时候指定提供。
        public ushort set_pulse_outmode(ushort CardNo, ushort axis, ushort outmode)
        {
            // The output mode is a raw ushort code handed to the card unchanged, and
            // get_pulse_outmode reads it back by ref.
            return (ushort)LTDMC.dmc_set_pulse_outmode(CardNo, axis, outmode);
        }
        public ushort get_pulse_outmode(ushort CardNo, ushort axis, ref ushort outmode)
        {
            return (ushort)LTDMC.dmc_get_pulse_outmode(CardNo, axis, ref outmode);
        }

        // 指定轴以设定的速度曲线进行直线相对位置运动
        public ushort pmove(ushort CardNo, ushort axis, Int32 Dist, ushort posi_mode)
        {
            // Dist is a signed Int32 that reaches the native call without scaling, so any
            // conversion from engineering units must happen before this call. The _unit wrappers
            // further down take doubles instead.
            return (ushort)LTDMC.dmc_pmove(CardNo, axis, Dist, posi_mode);
        }

        //单轴恒速运动
        public ushort vmove(ushort CardNo, ushort axis, ushort dir, Double vel)
        {
            return (ushort)LTDMC.dmc_vmove(CardNo, axis, dir);
        }

        //pvt运动
        public ushort PvtTable(ushort CardNo, ushort iaxis,
                                        UInt32 count, Double[] pTime,
                                        Int32[] pPos, Double[] pVel)
        {
            // count and the three arrays are forwarded as given. Nothing here checks that pTime,
            // pPos and pVel each hold count entries, so their sizing rests with the caller.
            return (ushort)LTDMC.dmc_PvtTable(CardNo, iaxis, count, pTime, pPos, pVel);
        }
        public ushort PvtTablePercent(ushort CardNo, ushort iaxis,
                                        UInt32 count, Double[] pTime,
                                        Int32[] pPos, Double[] pPercent)
        {
            return 0;
        }
        public ushort PvtTableComplete(ushort CardNo, ushort iaxis,
                                        UInt32 count, Double[] pTime,
                                        Int32[] pPos, Double velBegin,
                                        Double velEnd)
        {
            return 0;
        }
        public ushort PttTable(ushort CardNo, ushort iaxis,
                                        UInt32 count,Double[] pTime,
                                        Int32[] pPos)
        {
            // Same shape as PvtTable without a velocity array: count, plus the time and position
            // arrays, goes through unchanged.
            return (ushort)LTDMC.dmc_PttTable(CardNo, iaxis, count, pTime, pPos);
        }
        public ushort PvtMove(ushort CardNo,
                                        ushort AxisNum,
                                        ushort[] AxisList)
        {
            // Takes AxisNum and an axis array instead of a single axis. AxisList is passed as the
            // caller's own array, not trimmed to AxisNum entries the way line_multicoor trims its
            // arrays.
            return (ushort)LTDMC.dmc_PvtMove(CardNo, AxisNum, AxisList);
        }
        public ushort PtsTable(ushort CardNo, ushort iaxis,
                                        UInt32 count,Double[] pTime,
                                        Int32[] pPos, Double[] pPercent)
        {
            // Like PvtTable, except that the third array is pPercent. All three arrays are
            // forwarded without length checks.
            return (ushort)LTDMC.dmc_PtsTable(CardNo, iaxis, count, pTime, pPos, pPercent);
        }
        public ushort PvtsTable(ushort CardNo, ushort iaxis,
                                        UInt32 count, Double[] pTime,
                                        Int32[] pPos, Double velBegin,
                                        Double velEnd)
        {
            // The boundary velocities are single doubles instead of a per-point array; everything
            // else follows PttTable.
            return (ushort)LTDMC.dmc_PvtsTable(CardNo, iaxis, count, pTime, pPos, velBegin, velEnd);
        }
        // 改变目标位置
        public ushort reset_target_position(ushort CardNo, ushort axis, Int32 dist, ushort posi_mode)
        {
            // Forwards a new target for one axis. dist is Int32 and posi_mode is passed untouched,
            // so the choice between relative and absolute meaning is left to the native call.
            return (ushort)LTDMC.dmc_reset_target_position(CardNo, axis, dist, posi_mode);
        }

        // 改变速度
        public ushort change_speed(ushort CardNo, ushort axis, Double Curr_Vel, Double Taccdec)
        {
            // Curr_Vel and Taccdec go through as doubles. The wrapper does not read the axis state
            // first, and it adds no check of its own before the native call.
            return (ushort)LTDMC.dmc_change_speed(CardNo, axis, Curr_Vel, Taccdec);
        }

        //多轴直线插补运动
        public ushort line_multicoor(ushort CardNo, ushort crd, ushort axisNum,  ushort[] axisList, 
                                          Int32[] DistList, ushort posi_mode)
        {
            // Copies the first axisNum entries of each caller array into new arrays of exactly
            // that length, so the native call never receives extra trailing entries. Example:
            // axisNum 2 with axisList {0, 1, 3} and DistList {100, -50, 7} sends {0, 1} and {100,
            // -50}.
            ushort[] tempList = new ushort[axisNum];
            // If axisList has fewer than axisNum entries, this loop throws
            // IndexOutOfRangeException before any native call, so nothing reaches the card. An
            // axisNum of 0 sends two empty arrays.
            for (int i = 0; i < axisNum; i++)
                tempList[i] = axisList[i];
            Int32[] tempdist = new Int32[axisNum];
            // The same bound applies to DistList. A short distance list also throws here, after
            // tempList has been built but still before the card is touched.
            for (int i = 0; i < axisNum; i++)
                tempdist[i] = DistList[i];
            return (ushort)LTDMC.dmc_line_multicoor(CardNo, crd, axisNum, tempList, tempdist, posi_mode);
        }

        //多轴圆弧插补运动
        public ushort arc_move_multicoor(ushort CardNo, ushort crd,
                                              ushort[] AxisList,
                                              Int32[] Target_Pos,
                                              Int32[] Cen_Pos,
                                              ushort Arc_Dir, ushort posi_mode)
        {
            // Unlike line_multicoor, the three arrays go to the native call as the caller's own
            // references with no count argument, so their lengths are whatever the caller
            // allocated.
            return (ushort)LTDMC.dmc_arc_move_multicoor(CardNo, crd, AxisList,
                                                 Target_Pos, Cen_Pos, Arc_Dir, posi_mode);
        }

        // 多轴运动确认。
        public ushort check_done_multicoor(ushort CardNo, ushort crd)
        {
            return (ushort)LTDMC.dmc_check_done_multicoor(CardNo, crd);
        }


        // go home 参数配置函数

        // 设定或读取指定轴的ORG原点信号的有效电平
        public ushort set_home_pin_logic(ushort CardNo, ushort axis, ushort org_logic, double filter)
        {
            return (ushort)LTDMC.dmc_set_home_pin_logic(CardNo, axis, org_logic, filter);
        }

        public ushort get_home_pin_logic(ushort CardNo, ushort axis, ref ushort org_logic, ref double filter)
        {
            // Returns org_logic and filter by ref, in the order that set_home_pin_logic takes
            // them.
            return (ushort)LTDMC.dmc_get_home_pin_logic(CardNo, axis, ref org_logic, ref filter);
        }
        //设置回原点运动的方式
        public ushort set_homemode(ushort CardNo, ushort axis, ushort home_dir, double vel, ushort mode, ushort EZ_count)
        {
            // home_dir, vel, mode and EZ_count are forwarded in that order. The getter names its
            // outputs home_mode and Z_count, but they occupy the same positions, so a value set as
            // mode comes back in home_mode.
            return (ushort)LTDMC.dmc_set_homemode(CardNo, axis, home_dir, vel, mode, EZ_count);
        }

        public ushort get_homemode(ushort CardNo, ushort axis, ref ushort home_dir, ref double vel, ref ushort home_mode, ref ushort Z_count)
        {
            return (ushort)LTDMC.dmc_get_homemode(CardNo, axis, ref home_dir, ref vel, ref home_mode, ref Z_count);
        }

        public ushort home_move(ushort CardNo, ushort axis, ushort home_mode)
        {
            return (ushort)LTDMC.dmc_home_move(CardNo, axis);
        }

        // go home 返回原点程序函数

        // 配置Home锁存
        // 调用dmc_set_homelatch_mode开启后，利用dmc_get_homelatch_flag查询是否产生锁存事件，
        // dmc_get_homelatch_value —获取关位的锁存值
        public ushort set_homelatch_mode(ushort CardNo, ushort axis, ushort enable, ushort logic, ushort source)
        {
            return (ushort)LTDMC.dmc_set_homelatch_mode(CardNo, axis, enable, logic, source);
        }
        public ushort get_homelatch_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort logic, ref ushort source)
        {
            // enable, logic and source come back by ref, in the same order set_homelatch_mode
            // sends them.
            return (ushort)LTDMC.dmc_get_homelatch_mode(CardNo, axis, ref enable, ref logic, ref source);
        }
        public ushort get_homelatch_flag(ushort CardNo, ushort axis)
        {
            // The flag is the native result itself, cast to ushort, rather than a ref output, so
            // this call has no separate success code.
            return (ushort)LTDMC.dmc_get_homelatch_flag(CardNo, axis);
        }
        public ushort reset_homelatch_flag(ushort CardNo, ushort axis)
        {
            return (ushort)LTDMC.dmc_reset_homelatch_flag(CardNo, axis);
        }
        public Int32 get_homelatch_value(ushort CardNo, ushort axis)
        {
            // Returns the native Int32 directly with no cast, so a negative latched position keeps
            // its sign. As with the flag, no separate error code is available.
            return LTDMC.dmc_get_homelatch_value(CardNo, axis);
        }

        // 手轮功能函数
        // 用于设置或读取手轮通道号
        // 如果设置不正确，将不能使用手轮功能。在支持单轴手轮功能之前，将不能调用该函数。
        public ushort set_handwheel_channel(ushort CardNo, ushort index)
        {
            return (ushort)LTDMC.dmc_set_handwheel_channel(CardNo, index);
        }
        public ushort get_handwheel_channel(ushort CardNo, ref ushort index)
        {
            // index comes back by ref as a single ushort for the whole card. There is no axis
            // parameter, unlike set_handwheel_inmode.
            return (ushort)LTDMC.dmc_get_handwheel_channel(CardNo, ref index);
        }
        //GA-4xxx系列运动控制卡不支持该函数。
        public ushort set_handwheel_inmode(ushort CardNo, ushort axis, ushort inmode, int multi, double vh)
        {
            // multi is a signed int and vh is a double. Both are forwarded untouched, so a
            // negative multi reaches the card as given.
            return (ushort)LTDMC.dmc_set_handwheel_inmode(CardNo, axis, inmode, multi, vh);
        }
        //GA-4xxx系列运动控制卡不支持该函数。
        public ushort get_handwheel_inmode(ushort CardNo, ushort axis, ref ushort inmode, ref int multi, ref double vh)
        {
            return (ushort)LTDMC.dmc_get_handwheel_inmode(CardNo, axis, ref inmode, ref multi, ref vh);
        }
        //设置多轴手轮输入。参数AxisNum为手轮控制轴的数量，AxisList记录影响的轴号，multi为倍率比
        public ushort set_handwheel_inmode_extern(ushort CardNo, ushort inmode, ushort AxisNum, ushort[] AxisList, int[] multi)
        {
            // AxisNum and the two arrays travel together. The wrapper does not check that AxisList
            // and multi each hold AxisNum entries, and it passes both arrays without copying.
            return (ushort)LTDMC.dmc_set_handwheel_inmode_extern(CardNo, inmode, AxisNum, AxisList, multi);
        }
        public ushort get_handwheel_inmode_extern(ushort CardNo, ref ushort inmode, ref ushort AxisNum, ushort[] AxisList, int[] multi)
        {
            // inmode and AxisNum come back by ref, while AxisList and multi are caller-allocated
            // arrays passed along as-is, so their size is chosen by the caller before the count is
            // known.
            return (ushort)LTDMC.dmc_get_handwheel_inmode_extern(CardNo, ref inmode, ref AxisNum, AxisList, multi);
        }
        //指定轴执行手轮运动
        public ushort handwheel_move(ushort CardNo, ushort axis)
        {
            return (ushort)LTDMC.dmc_handwheel_move(CardNo, axis);
        }

        // 设置轴类函数
        // 设置指定轴的编码器输入方向
        public ushort set_counter_inmode(ushort CardNo, ushort axis, ushort mode)
        {
            return (ushort)LTDMC.dmc_set_counter_inmode(CardNo, axis, mode);
        }
        public ushort get_counter_inmode(ushort CardNo, ushort axis, ref ushort mode)
        {
            return (ushort)LTDMC.dmc_get_counter_inmode(CardNo, axis, ref mode);
        }
        //读取编码器的当前值
        public Int32 get_encoder(ushort CardNo, ushort axis)
        {
            // Returns the native Int32 count directly. There is no status code, so a failed read
            // cannot be told apart from a genuine value.
            return LTDMC.dmc_get_encoder(CardNo, axis);
        }

        //设置编码器计数器初始值
        public ushort set_encoder(ushort CardNo, ushort axis, Int32 encoder_value)
        {
            // encoder_value is a signed 32-bit start value, so negative presets are allowed by the
            // type.
            return (ushort)LTDMC.dmc_set_encoder(CardNo, axis, encoder_value);
        }
        //外部Z信号设置和查询。外部零位信号Z具有寻找参考零位点的功能。设定合理的Z信号可以消除编码器码盘上因抖动引起的定位误差。其具体设定如下：
        //GA-4xxx系列运动控制卡不支持该函数。
        //设置指定轴EZ触发电平模式和工作模式（刹车模式或锁存模式）和滤波时间
        public ushort set_ez_mode(ushort CardNo, ushort axis, ushort ez_logic, ushort ez_mode, double filter)
        {
            // ez_logic and ez_mode are raw ushort codes and filter is a double. get_ez_mode
            // returns the same three values by ref, in the same order.
            return (ushort)LTDMC.dmc_set_ez_mode(CardNo, axis, ez_logic, ez_mode, filter);
        }
        public ushort get_ez_mode(ushort CardNo, ushort axis, ref ushort ez_logic, ref ushort ez_mode, ref double filter)
        {
            return (ushort)LTDMC.dmc_get_ez_mode(CardNo, axis, ref ez_logic, ref ez_mode, ref filter);
        }
        //配置指定轴的LTC锁存功能:锁存信号电平；锁存工作模式；信号滤波时间
        //①	编码器锁存功能：外部锁存源的锁存信号通常和限位信号共用。
        //②	给定位置锁存功能：直接将位置参考值设为需要被锁存的值，一般使用在只需锁存/保存定位坐标而无需其他动作的应用中。
        //③	探针锁存功能：探针锁存功能是使某个IO 变化（ LTC 电平变化）时，实际位置记数值（ ENC ）被锁存到锁存寄存器中，同时产生锁存事件，此时用户可以读取该位置寄存器中被锁存的编码器位置记数值，并根据该值获知当前的位置。
        //GA-4xxx系列运动控制卡不支持该函数。
        public ushort set_ltc_mode(ushort CardNo, ushort axis, ushort ltc_logic, ushort ltc_mode, double filter)
        {
            // Same shape as set_ez_mode: a logic code, a mode code and a filter time for one axis,
            // forwarded as given. get_ltc_mode mirrors it by ref.
            return (ushort)LTDMC.dmc_set_ltc_mode(CardNo, axis, ltc_logic, ltc_mode, filter);
        }

        public ushort get_ltc_mode(ushort CardNo, ushort axis, ref ushort ltc_logic, ref ushort ltc_mode, ref double filter)
        {
            return (ushort)LTDMC.dmc_get_ltc_mode(CardNo, axis, ref ltc_logic, ref ltc_mode, ref filter);
        }
        //内位置锁存设置及读取功能
        //设置指定通道轴的内位置锁存功能。(内部锁存源的锁存信号可以是调用数据或运动中各种事件。)
        public ushort set_latch_mode(ushort CardNo, ushort axis, ushort latch_mode, ushort latch_source, ushort latch_channel)
        {
            // latch_mode, latch_source and latch_channel are forwarded in that order.
            // get_latch_mode hands them back by ref in the same order, so a saved setting can be
            // restored by passing the values read straight back.
            return (ushort)LTDMC.dmc_set_latch_mode(CardNo, axis, latch_mode, latch_source, latch_channel);
        }
        public ushort get_latch_mode(ushort CardNo, ushort axis, ref ushort latch_mode, ref ushort latch_source, ref ushort latch_channel)
        {
            return (ushort)LTDMC.dmc_get_latch_mode(CardNo, axis, ref latch_mode, ref latch_source, ref latch_channel);
        }
        //读取由指定轴的内位置锁存事件产生的内位置锁存值。
        public Int32 get_latch_value(ushort CardNo, ushort axis) { return LTDMC.dmc_get_latch_value(CardNo, axis); }
        //读取指定轴的内位置锁存标志位。
        public ushort get_latch_flag(ushort CardNo, ushort axis) { return (ushort)LTDMC.dmc_get_latch_flag(CardNo, axis); }
        //清除指定轴的内位置锁存标志位。
        public ushort reset_latch_flag(ushort CardNo, ushort axis) { return (ushort)LTDMC.dmc_reset_latch_flag(CardNo, axis); }
        //设置与获得内锁存点（分为编码器坐标，COMMAND 坐标两种）后的脉冲延时输出值
        //可以在指明轴发生内锁存时，延时指定时间停止该轴运动，减小衍生误差
        public short set_latch_stop_time(ushort CardNo, ushort axis, Int32 time) { return LTDMC.dmc_set_latch_stop_time(CardNo, axis, time); }
        public short get_latch_stop_time(ushort CardNo, ushort axis, ref Int32 time)
        {
            // Unlike the latch flag and value readers above, this pair returns the native short
            // unchanged instead of casting it to ushort, so negative codes keep their sign. time
            // is Int32 in both directions.
            return LTDMC.dmc_get_latch_stop_time(CardNo, axis, ref time);
        }

        //读取外部锁存标志位
        public short get_latch_flag_extern(ushort CardNo, ushort axis)
        {
            // The extern flag comes back as a short, so a negative native result survives here,
            // unlike get_latch_flag, which narrows to ushort.
            return LTDMC.dmc_get_latch_flag_extern(CardNo, axis);
        }
        //读取外部锁存值
        public Int32 get_latch_value_extern(ushort CardNo, ushort axis, ushort index)
        {
            // index selects which extern latch value to read. The Int32 result is returned as-is,
            // with no separate status code.
            return LTDMC.dmc_get_latch_value_extern(CardNo, axis, index);
        }
        //精准开光控制
        //函数功能：设置指定控制卡上的指定轴LTC产生脉冲输出
        //GA-4xxx系列运动控制卡不支持该函数。
        public short SetLtcOutMode(ushort CardNo, ushort axis, ushort enable, ushort bitno)
        {
            // enable and bitno go to the card as given. GetLtcOutMode returns them by ref, and
            // both calls keep the native short result.
            return LTDMC.dmc_SetLtcOutMode(CardNo, axis, enable, bitno);
        }
        public short GetLtcOutMode(ushort CardNo, ushort axis, ref ushort enable, ref ushort bitno)
        {
            return LTDMC.dmc_GetLtcOutMode(CardNo, axis, ref enable, ref bitno);
        }

        //硬件比较输出
        //设置或读取指定轴比较功能的模式。
        public ushort compare_set_config(ushort CardNo, ushort axis, ushort enable, ushort cmp_source, ushort queue)
        {
            return (ushort)LTDMC.dmc_compare_set_config(CardNo, axis, enable, cmp_source);
        }

        public ushort compare_get_config(ushort CardNo, ushort axis, ref ushort enable, ref ushort cmp_source, ushort queue)
        {
            // enable and cmp_source come back by ref, in the same order compare_set_config sends
            // them.
            return (ushort)LTDMC.dmc_compare_get_config(CardNo, axis, ref enable, ref cmp_source);
        }
        //清除指定轴比较表（比较码堆栈）中的比较数据。
        //结果:成功返回0,其余失败。
 
        //0=成功 <OTHERS>=失败
        public ushort compare_clear_points(ushort CardNo, ushort axis, ushort queue)
        {
            return (ushort)LTDMC.dmc_compare_clear_points(CardNo, axis);
        }
        //添加一组比较位置（比较码）以及输出电平变化到比较表（比较码堆栈）中。
        public ushort compare_add_point(ushort CardNo, ushort axis, int pos, ushort dir,
                                         ushort action, uint actpara, ushort queue)
        {
            // Adds one entry per call. pos is a signed int, dir and action are ushort codes, and
            // actpara is an unsigned 32-bit value, all passed in that order.
            return (ushort)LTDMC.dmc_compare_add_point(CardNo, axis, pos, dir, action, actpara);
        }

        //获取当前正在比较的比较码。
        public ushort compare_get_current_point(ushort CardNo, ushort axis, ref int pos, ushort queue)
        {
            // pos is written through ref. The returned value is only the status code, narrowed to
            // ushort.
            return (ushort)LTDMC.dmc_compare_get_current_point(CardNo, axis, ref pos);
        }

        // 查询已经比较输出的比较码个数和堆栈中还有的比较码个数。
        public ushort compare_get_points_runned(ushort CardNo, ushort axis, ref int pointNum, ushort queue)
        {
            // pointNum is a signed int written through ref. The returned value is only a status
            // code; compare_get_points_remained below follows the same pattern.
            return (ushort)LTDMC.dmc_compare_get_points_runned(CardNo, axis, ref pointNum);
        }
        public ushort compare_get_points_remained(ushort CardNo, ushort axis, ref int pointNum, ushort queue)
        {
            return (ushort)LTDMC.dmc_compare_get_points_remained(CardNo, axis, ref pointNum);
        }

        // 基于外部通用比较功能的高速比较
        public ushort compare_set_config_extern(ushort CardNo, ushort enable, ushort cmp_source)
        {
            // The extern comparison wrappers act on the card as a whole. None of them takes a
            // single axis argument; axes appear only as an array in compare_add_point_extern.
            return (ushort)LTDMC.dmc_compare_set_config_extern(CardNo, enable, cmp_source);
        }
        public ushort compare_get_config_extern(ushort CardNo, ref ushort enable, ref ushort cmp_source)
        {
            return (ushort)LTDMC.dmc_compare_get_config_extern(CardNo, ref enable, ref cmp_source);
        }
        public ushort compare_clear_points_extern(ushort CardNo)
        {
            return (ushort)LTDMC.dmc_compare_clear_points_extern(CardNo);
        }
        public ushort compare_add_point_extern(ushort CardNo, ushort[] axis, int[] pos, ushort[] dir,
                                            ushort action, uint actpara)
        {
            // axis, pos and dir are separate arrays passed side by side with one action and one
            // actpara. Nothing here checks that the three arrays have equal length.
            return (ushort)LTDMC.dmc_compare_add_point_extern(CardNo, axis, pos, dir, action, actpara);
        }
        // 获取当前正在比较的比较码。
        public ushort compare_get_current_point_extern(ushort CardNo, int[] pos)
        {
            // pos is an int array rather than the single ref int that compare_get_current_point
            // uses, and it is passed on as the caller's own array.
            return (ushort)LTDMC.dmc_compare_get_current_point_extern(CardNo, pos);
        }

        // 查询已经比较输出的比较码个数和堆栈中还有的比较码个数
        public ushort compare_get_points_runned_extern(ushort CardNo, ref int pointNum)
        {
            return (ushort)LTDMC.dmc_compare_get_points_runned_extern(CardNo, ref pointNum);
        }
        public ushort compare_get_points_remained_extern(ushort CardNo, ref int pointNum)
        {
            return (ushort)LTDMC.dmc_compare_get_points_remained_extern(CardNo, ref pointNum);
        }

        //IO操作的函数功能
        //读取指定通用数字量输入口的电平。v必须为0或1。
        public ushort read_inbit(ushort CardNo, ushort bitno)
        {
            // Returns the input level as the native result narrowed to ushort. There is no
            // separate status code to distinguish an error from a level.
            return (ushort)LTDMC.dmc_read_inbit(CardNo, bitno);
        }

        //输出指定通用数字量输出口的电平
        public ushort write_outbit(ushort CardNo, ushort bitno, ushort on_off)
        {
            // on_off is passed as given. Nothing at this layer restricts it to 0 or 1.
            return (ushort)LTDMC.dmc_write_outbit(CardNo, bitno, on_off);
        }

        //读取指定通用数字量输出口的当前输出电平状态
        public ushort read_outbit(ushort CardNo, ushort bitno)
        {
            return (ushort)LTDMC.dmc_read_outbit(CardNo, bitno);
        }

        // 读取指定端口的IO电平值
        public UInt32 read_inport(ushort CardNo, ushort portno)
        {
            // The whole port value comes back as the native UInt32, unchanged. read_outport below
            // does the same for the output side.
            return LTDMC.dmc_read_inport(CardNo, portno);
        }

        //读取指定端口的电平状态值
        public UInt32 read_outport(ushort CardNo, ushort portno)
        {
            return LTDMC.dmc_read_outport(CardNo, portno);
        }

        // 输出指定通用数字量输出口的电平（32通道）
        public ushort write_outport(ushort CardNo, UInt32 IoMask, UInt32 outport_val)
        {
            // IoMask and outport_val are both forwarded as UInt32 without being combined here.
            return (ushort)LTDMC.dmc_write_outport(CardNo, IoMask, outport_val);
        }

        // 同时延时翻转指定通用数字量输出口的电平（推荐）
        public ushort IO_TurnOutDelay(ushort CardNo, ushort bitno, UInt32 DelayTime)
        {
            return (ushort)LTDMC.dmc_IO_TurnOutDelay(CardNo, bitno, DelayTime);
        }

        //通用IO脉冲高速计数功能
        public ushort SetIoCountMode(ushort CardNo, ushort bitno, ushort mode, UInt32 filter)
        {
            // filter is a UInt32 here, rather than the double used by the axis signal filters
            // above, so fractional filter times cannot be expressed for IO counting.
            return (ushort)LTDMC.dmc_SetIoCountMode(CardNo, bitno, mode, filter);
        }

        public ushort GetIoCountMode(ushort CardNo, ushort bitno, ref ushort mode, ref UInt32 filter)
        {
            return (ushort)LTDMC.dmc_GetIoCountMode(CardNo, bitno, ref mode, ref filter);
        }
        public ushort SetIoCountValue(ushort CardNo, ushort bitno, UInt32 CountValue)
        {
            // SetIoCountValue and GetIoCountValue both use UInt32 counts, so a value written here
            // cannot be negative.
            return (ushort)LTDMC.dmc_SetIoCountValue(CardNo, bitno, CountValue);
        }

        public ushort GetIoCountValue(ushort CardNo, ushort bitno, ref UInt32 CountValue)
        {
            return (ushort)LTDMC.dmc_GetIoCountValue(CardNo, bitno, ref CountValue);
        }

        // 轴IO输入相关的函数
        //在位信号设定和读取函数
        public ushort set_inp_mode(ushort CardNo, ushort axis, ushort enable, ushort inp_logic)
        {
            return (ushort)LTDMC.dmc_set_inp_mode(CardNo, axis, enable, inp_logic);
        }
        public ushort get_inp_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort inp_logic)
        {
            // enable and inp_logic come back by ref, in the order set_inp_mode takes them.
            return (ushort)LTDMC.dmc_get_inp_mode(CardNo, axis, ref enable, ref inp_logic);
        }
        //配置报警清除信号ERC;报警后清除信号ERC在指定时间后将自动关闭。
        public ushort set_erc_mode(ushort CardNo, ushort axis, ushort enable, ushort erc_logic, ushort erc_width, ushort erc_off_time)
        {
            // erc_width and erc_off_time are ushort, which limits each to 0..65535 in whatever
            // unit the native call uses.
            return (ushort)LTDMC.dmc_set_erc_mode(CardNo, axis, enable, erc_logic, erc_width, erc_off_time);
        }
        public ushort get_erc_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort erc_logic, ref ushort erc_width, ref ushort erc_off_time)
        {
            return (ushort)LTDMC.dmc_get_erc_mode(CardNo, axis, ref enable, ref erc_logic, ref erc_width, ref erc_off_time);
        }

        //设置或读者取电机驱动报警ALM功能
        public ushort set_alm_mode(ushort CardNo, ushort axis, ushort enable, ushort alm_logic, ushort alm_action)
        {
            return (ushort)LTDMC.dmc_set_alm_mode(CardNo, axis, enable, alm_logic, alm_action);
        }
        public ushort get_alm_mode(ushort CardNo, ushort axis, ref ushort enable, ref ushort alm_logic, ref ushort alm_action)
        {
            // enable, alm_logic and alm_action come back by ref, in the order set_alm_mode takes
            // them.
            return (ushort)LTDMC.dmc_get_alm_mode(CardNo, axis, ref enable, ref alm_logic, ref alm_action);
        }

        //控制指定轴的伺服驱动器SEVON信号
        public ushort write_sevon_pin(ushort CardNo, ushort axis, ushort on_off)
        {
            // on_off goes to the card unchanged. read_sevon_pin, further down, returns the pin
            // state as an int without a cast.
            return (ushort)LTDMC.dmc_write_sevon_pin(CardNo, axis, on_off);
        }

        //读取指定轴的驱动器就绪信号状态
        public ushort read_rdy_pin(ushort CardNo, ushort axis)
        {
            return (ushort)LTDMC.dmc_read_rdy_pin(CardNo, axis);
        }

        //单次输出指定轴的ERC脉冲信号
        public ushort write_erc_pin(ushort CardNo, ushort axis, ushort sel)
        {
            return (ushort)LTDMC.dmc_write_erc_pin(CardNo, axis, sel);
        }

        // 轴状态读取函数
        //读取指定轴的当前运行速度
        public double read_current_speed(ushort CardNo, ushort axis)
        {
            // The speed comes back as the native double directly. There is no status code, so a
            // failed read cannot be distinguished from a real speed.
            return LTDMC.dmc_read_current_speed(CardNo, axis);
        }

        //读取指定轴的指令脉冲值或反馈位置值
        public Int32 get_position(ushort CardNo, ushort axis)
        {
            // Returns the native Int32 as the position itself, while read_current_speed_unit
            // further down uses a ref double plus a separate status code.
            return LTDMC.dmc_get_position(CardNo, axis);
        }

        // 设对指定轴的指令脉冲值重新设定。
        public ushort set_position(ushort CardNo, ushort axis, Int32 current_position)
        {
            return (ushort)LTDMC.dmc_set_position(CardNo, axis, current_position);
        }

        // 判断指定轴是否已经停止。
        public ushort check_done(ushort CardNo, ushort axis)
        {
            // Returns the native done status narrowed to ushort, so a caller polling it in a loop
            // gets no separate error indication.
            return (ushort)LTDMC.dmc_check_done(CardNo, axis);
        }

        //读取指定轴的整体状态
        public ushort axis_io_status(ushort CardNo, ushort axis)
        {
            // The whole status comes back as one ushort value, and no bit decoding is done at this
            // layer.
            return (ushort)LTDMC.dmc_axis_io_status(CardNo, axis);
        }

        //单轴减速停止运动
        //stop_mode指定减速方式：0：紧急停止，miscCON寄存器bit5(DSP_EN)置0；
        // 1：减速停止，miscCON寄存器bit5(DSP_EN)置1。
        public ushort stop(ushort CardNo, ushort axis, ushort stop_mode, Double dec)
        {
            return (ushort)LTDMC.dmc_stop(CardNo, axis, stop_mode);
        }

        // 多轴减速停止运动
        public ushort stop_multicoor(ushort CardNo, ushort crd, ushort stop_mode)
        {
            // Acts on the coordinate system crd rather than on one axis. stop_mode is forwarded as
            // the same kind of raw code that stop takes.
            return (ushort)LTDMC.dmc_stop_multicoor(CardNo, crd, stop_mode);
        }

        // 紧急制动所有轴运动
        public ushort emg_stop(ushort CardNo)
        {
            return (ushort)LTDMC.dmc_emg_stop(CardNo);
        }
        //读取连线状态函数，返回1为正常，0为连线不正常
        public ushort LinkState(ushort CardNo, ref ushort State)
        {
            // The link state is delivered through the ref State parameter. The returned ushort is
            // the native call's own result, not the state.
            return (ushort)LTDMC.dmc_LinkState(CardNo, ref State);
        }

        // ****************** 以下edc没有的函数 ************************/

        // 获取当前连接到系统的卡ID列表
        public ushort get_CardIdList( ushort[] CardID )
        {
            return 0;
        }

        //获取时间基准
        public Int32 get_address_time(ushort CardNo, ushort axis)
        {
            return LTDMC.dmc_get_address_time( CardNo );
        }


        // 读取指定轴的反馈位置,若IPC设置的位置读取模式为0读反馈位置，为1读命令位置
        public Int32 get_address_position(ushort CardNo, ushort axis)
        {
            // Returns the native Int32 reading directly, with no status code; get_address_speed
            // below follows the same pattern.
            return LTDMC.dmc_get_address_position(CardNo, axis);
        }

        // 读取指定轴的反馈速度
        public Int32 get_address_speed(ushort CardNo, ushort axis)
        {
            return LTDMC.dmc_get_address_speed(CardNo, axis);
        }

        public UInt32 set_st_profile(ushort CardNo, ushort axis,
                                        Double Min_Vel, Double Max_Vel,
                                        Double Tacc, Double Tdec,
                                        Int32 Tsacc, Int32 Tsdec,
                                        Double stop_vel)
        {
            return 0;
        }
        public UInt32 s_vmove(ushort CardNo, ushort axis, ushort dir)
        {
            return 0;
        }
        public UInt32 s_pmove(ushort CardNo, ushort axis, Int32 Dist, ushort posi_mode)
        {
            return 0;
        }

        // 读Sevon PIN
        public int read_sevon_pin(ushort CardNo, ushort axis)
        {
            // Returns the native int as-is with no cast, unlike write_sevon_pin, which narrows to
            // ushort.
            return LTDMC.dmc_read_sevon_pin(CardNo, axis);
        }

        //读比较PIN
        public int read_cmp_pin(ushort CardNo, ushort axis)
        {
            return LTDMC.dmc_read_cmp_pin(CardNo, axis);
        }

        // 写比较PIN
        public UInt32 write_cmp_pin(ushort CardNo, ushort axis, ushort on_off)
        {
            // The native result is cast to UInt32, so under the default unchecked conversion a
            // negative code such as -1 becomes 4294967295.
            return (UInt32)LTDMC.dmc_write_cmp_pin(CardNo, axis, on_off);
        }


        //PID增益设置，数字滤波器的实现。相当于模拟PID调节器中P、I、D、FF参数的控制。
        public short set_pid(ushort CardNo, ushort axis, 
                                double Kp, double Ki, double Kd, 
                                double Kvff, double Isat, double CoSat, 
                                double CutOffFre)
        {
            // Seven doubles go to dmc_set_pid in the declared order, and the native short is
            // returned unchanged.
            return LTDMC.dmc_set_pid(CardNo, axis, Kp, Ki, Kd, Kvff, Isat, CoSat, CutOffFre);
        }

        public short get_pid(ushort CardNo, ushort axis, 
                                ref double Kp, ref double Ki, ref double Kd, 
                                ref double Kvff, ref double Isat, ref double CoSat, 
                                ref double CutOffFre)
        {
            // Reads the same seven values back by ref, in the order set_pid takes them, so the
            // variables can be handed straight back to set_pid.
            return LTDMC.dmc_get_pid( CardNo, axis, 
                        ref Kp,  ref Ki,  ref Kd, 
                        ref Kvff,  ref Isat,  ref CoSat, 
                        ref CutOffFre );
        }

        // 设定位置跟随误差的最大值
        public short set_pos_error(ushort CardNo, ushort axis, int MaxPosError)
        {
            // MaxPosError is a signed int forwarded unchanged, and get_pos_error returns it by
            // ref.
            return LTDMC.dmc_set_pos_error( CardNo, axis, MaxPosError );
        }
        public short get_pos_error(ushort CardNo, ushort axis, ref int MaxPosError)
        {
            return LTDMC.dmc_get_pos_error( CardNo, axis, ref MaxPosError ) ;
        }

        // 设置/读取编码器总线模式
        //仅适用GA-2xxx控制卡。
        public short set_count_source(ushort CardNo, ushort axis, ushort CountSource)
        {
            return LTDMC.dmc_set_count_source( CardNo, axis, CountSource ) ;
        }
        public short get_count_source(ushort CardNo, ushort axis, ref ushort CountSource)
        {
            // CountSource comes back by ref as a ushort code, the same type that set_count_source
            // sends.
            return LTDMC.dmc_get_count_source( CardNo, axis, ref CountSource ) ;
        }

        // 设定插补轴列
        public short set_crd(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList)
        {
            // Forwards AxisNum and AxisList for coordinate system crd in one native call. AxisList
            // is passed without copying and without a length check against AxisNum.
            return LTDMC.dmc_set_crd( CardNo, crd, AxisNum,AxisList );
        }
        public short get_crd(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList)
        {
            // Unlike most getters here, AxisNum goes by value and AxisList is a caller-supplied
            // array, so the caller decides the count and the buffer size up front.
            return LTDMC.dmc_get_crd( CardNo, crd, AxisNum, AxisList );
        }

        // ******************* 以下监管吐需要单轴位置单位当量化的函数



        //多轴圆弧插补——圆心方式定义目标位置
        public short arc_move_center(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList, 
                                        int[] Target_Pos, int[] Cen_Pos, ushort Arc_Dir, ushort posi_mode)
        {
            // Position arrays here are int, whereas arc_move_center_unit further down takes double
            // arrays and an extra Circle count. Both share the crd, AxisNum and AxisList
            // arguments.
            return LTDMC.dmc_arc_move_center( CardNo, crd, AxisNum, AxisList,
                                           Target_Pos, Cen_Pos, Arc_Dir, posi_mode );
        }

        //多轴圆弧插补——半径方式定义目标位置
        public short arc_move_radius(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList, 
                                        int[] Target_Pos, int Arc_Radius, ushort Arc_Dir, ushort posi_mode)
        {
            // The arc is given by one int radius instead of a centre array. All arguments pass
            // through unchanged.
            return LTDMC.dmc_arc_move_radius( CardNo, crd, AxisNum, AxisList,
                                          Target_Pos, Arc_Radius, Arc_Dir, posi_mode );
        }

        //多轴圆弧插补——3点方式定义目标位置
        public short arc_move_3points(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList,
                                        int[] Target_Pos, int[] Mid_Pos, ushort posi_mode)
        {
            return LTDMC.dmc_arc_move_3points( CardNo, crd, AxisNum, AxisList,
                                            Target_Pos, Mid_Pos, posi_mode );
        }

        //多轴螺旋插补——圆心方式定义目标位置
        public short helix_move_center(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList,
                                            int[] Target_Pos, int[] Cen_Pos, ushort Arc_Dir, int Lead, ushort posi_mode)
        {
            // Adds a signed int Lead to the arguments of arc_move_center. Lead is forwarded as
            // given.
            return LTDMC.dmc_helix_move_center( CardNo, crd, AxisNum, AxisList,
                                             Target_Pos, Cen_Pos, Arc_Dir, Lead, posi_mode );
        }

        //多轴螺旋插补——半径定义目标位置
        public short helix_move_radius(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList,
                                            int[] Target_Pos, int Arc_Radius, ushort Arc_Dir, int Lead, ushort posi_mode)
        {
            // Same as arc_move_radius plus the signed Lead, all forwarded in order.
            return LTDMC.dmc_helix_move_radius( CardNo, crd, AxisNum, AxisList,
                                             Target_Pos, Arc_Radius, Arc_Dir, Lead, posi_mode );
        }
 
        //多轴螺旋插补——3点方式定义目标位置
        public short helix_move_3points(ushort CardNo, ushort crd, ushort AxisNum, ushort[] AxisList,
                                            int[] Target_Pos, int[] Mid_Pos, int Lead, ushort posi_mode)
        {
            return LTDMC.dmc_helix_move_3points( CardNo, crd, AxisNum, AxisList,
                                              Target_Pos, Mid_Pos, Lead, posi_mode );
        }

        //运动速度曲线选择
        public short set_move_curve(ushort CardNo, ushort axis, ushort CurveType, double EvenTime )
        {
            // CurveType and EvenTime apply per axis here, while set_move_vector_curve further down
            // takes the same pair per coordinate system.
            return LTDMC.dmc_set_move_curve( CardNo, axis, CurveType, EvenTime );
        }

        public short get_move_curve(ushort CardNo, ushort axis, ref ushort CurveType, ref double EvenTime )
        {
            return LTDMC.dmc_get_move_curve( CardNo, axis, ref CurveType, ref EvenTime );
        }

        //设置和获取插补限制，用于设置最大圆心加速度和最大弧线误差
        public short set_arc_limit(ushort CardNo, ushort Crd, 
                                    ushort Enable, double MaxCenAcc, double MaxArcError)
        {
            // Enable, MaxCenAcc and MaxArcError go to the card unchanged, and get_arc_limit
            // returns them by ref in the same order.
            return LTDMC.dmc_set_arc_limit( CardNo, Crd, Enable, MaxCenAcc, MaxArcError );
        }

        public short get_arc_limit(ushort CardNo, ushort Crd, 
                                        ref ushort Enable, ref double MaxCenAcc, ref double MaxArcError)
        {
            return LTDMC.dmc_get_arc_limit( CardNo, Crd, ref Enable, ref MaxCenAcc, ref MaxArcError );
        }

        // ************** 连续插补 ****************/

        // 打开一个已完成设置的插补列表
        public short conti_open_list( ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList )
        {
            // AxisList is passed without copying, and AxisNum is not checked against its length
            // here.
            return LTDMC.dmc_conti_open_list( CardNo, Crd, AxisNum, AxisList );
        }
        // 关闭插补列表
        public short conti_close_list(ushort CardNo, ushort Crd)
        {
            return LTDMC.dmc_conti_close_list( CardNo, Crd  );
        }
        // 复位插补列表，清空各种插补数据
        public short conti_reset_list(ushort CardNo, ushort Crd)
        {
            return LTDMC.dmc_conti_reset_list( CardNo, Crd );
        }
        // 建立新插补缓冲区后自动关闭之前建立的同一号插补队列
        public short conti_stop_list(ushort CardNo, ushort Crd, ushort stop_mode)
        {
            return LTDMC.dmc_conti_stop_list( CardNo, Crd, stop_mode );
        }
        //指定插补队列暂停
        public short conti_pause_list(ushort CardNo, ushort Crd)
        {
            return LTDMC.dmc_conti_pause_list( CardNo, Crd );
        }
        //启动指定连续插补运动 
        public short conti_start_list(ushort CardNo, ushort Crd)
        {
            // Open, add, start, pause, stop and close are separate native calls, and this class
            // tracks none of their order, so calling them in a sequence the card accepts is up to
            // the caller.
            return LTDMC.dmc_conti_start_list( CardNo, Crd );
        }
        //获取指定插补队列的剩余缓冲区空间长度
        public int conti_remain_space(ushort CardNo, ushort Crd)
        {
            // Returns the native int directly, so a negative result passes through with its sign.
            return LTDMC.dmc_conti_remain_space( CardNo, Crd );
        }
        //查询实时运行的插补缓存区（FIFO）运算所处理的段对应的MARK号，用于实现UI界面和运行程序的同步。
        public int conti_read_current_mark(ushort CardNo, ushort Crd)
        {
            // Returns the native int directly. The mark arguments it can be compared against are
            // taken by the _unit segment wrappers, by the four-argument conti_delay and by
            // conti_wait_input.
            return LTDMC.dmc_conti_read_current_mark( CardNo, Crd );
        }
        // 设置指定插补缓存区（FIFO）插入多轴相对或绝对直线插补运动段。
        public short conti_line(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList,
                                int[] pPosList, ushort posi_mode)
        {
            // pPosList is an int array, whereas conti_line_unit takes double positions and a mark.
            return LTDMC.dmc_conti_line(CardNo, Crd, AxisNum, AxisList, pPosList, posi_mode);
        }
        //设置指定插补缓存区（FIFO）插入多轴相对或绝对圆心定义圆弧插补运动段。
        public short conti_arc_move_center(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList,
                            Int32[] Target_Pos, Int32[] Cen_Pos, ushort Arc_Dir, ushort posi_mode)
        {
            return LTDMC.dmc_conti_arc_move_center( CardNo, Crd, AxisNum, AxisList,
                                     Target_Pos, Cen_Pos, Arc_Dir, posi_mode );
        }
        //设置指定插补缓存区（FIFO）插入多轴相对或绝对半径定义圆弧插补运动段。
        public short conti_arc_move_radius(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList,
                           int[] Target_Pos, int Arc_Radius, ushort Arc_Dir, ushort posi_mode)
        {
            return LTDMC.dmc_conti_arc_move_radius( CardNo, Crd, AxisNum, AxisList,
                                     Target_Pos, Arc_Radius, Arc_Dir, posi_mode );
        }
        //设置指定插补缓存区（FIFO）插入多轴相对或绝对3点定义圆弧插补运动段。
        public short conti_arc_move_3points(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList,
                          int[] Target_Pos, int[] Mid_Pos, ushort posi_mode)
        {
            return LTDMC.dmc_conti_arc_move_3points( CardNo, Crd, AxisNum, AxisList,
                                     Target_Pos, Mid_Pos, posi_mode );
        }
        //设置指定插补缓存区（FIFO）插入多轴相对或绝对圆心定义的螺旋插补运动段，在两轴圆弧插补的基础上增加单直线
	    //轴同步运动实现的螺旋插补。
        public short conti_helix_move_center(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList,
                   int[] Target_Pos, int[] Cen_Pos, ushort Arc_Dir, int Lead, ushort posi_mode)
        {
            return LTDMC.dmc_conti_helix_move_center( CardNo, Crd, AxisNum, AxisList,
                     Target_Pos, Cen_Pos, Arc_Dir, Lead, posi_mode );
        }
        //设置指定插补缓存区（FIFO）插入多轴相对或绝对半径定义的螺旋插补运动段（增加直线轴同步）。
        public short conti_helix_move_radius(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList,
                   int[] Target_Pos, int Arc_Radius, ushort Arc_Dir, int Lead, ushort posi_mode)
        {
            return LTDMC.dmc_conti_helix_move_radius( CardNo, Crd, AxisNum, AxisList,
                     Target_Pos, Arc_Radius, Arc_Dir, Lead, posi_mode );
        }
        //设置指定插补缓存区（FIFO）插入多轴相对或绝对3点定义的螺旋插补运动段（增加直线轴同步）。
        public short conti_helix_move_3points(ushort CardNo, ushort Crd, ushort AxisNum, ushort[] AxisList,
                   int[] Target_Pos, int[] Mid_Pos, int Lead, ushort posi_mode)
        {
            return LTDMC.dmc_conti_helix_move_3points( CardNo, Crd, AxisNum, AxisList,
                     Target_Pos, Mid_Pos, Lead, posi_mode );
        }
        //设置指定插补缓存区（FIFO）插入逆时针反转一个固定时间指定bit对应的输出电平。
        public short conti_reverse_outbit(ushort CardNo, ushort Crd, ushort bitno, double ms_time)
        {
            // ms_time is a double, so fractional milliseconds can be expressed in the request.
            return LTDMC.dmc_conti_reverse_outbit( CardNo, Crd, bitno, ms_time );
        }
        // 设置指定插补缓存区（FIFO）插入延时一个固定时间指定bit对应的输出电平。
        public short conti_delay_outbit(ushort CardNo, ushort Crd, ushort bitno, ushort on_off, double ms_time)
        {
            return LTDMC.dmc_conti_delay_outbit( CardNo, Crd, bitno, on_off, ms_time );
        }
        // 设置指定插补缓存区（FIFO）插入延时一个固定时间的延时段。
        public short conti_delay(ushort CardNo, ushort Crd, double ms_time)
        {
            // This overload takes only a time. The four-argument conti_delay further down also
            // takes a mark, and the compiler chooses between them by argument count.
            return LTDMC.dmc_conti_delay( CardNo, Crd, ms_time );
        }
        // 设置指定插补缓存区（FIFO）插入修改一段正在运动的插补段的速度倍率。
        public short conti_change_speed_ratio(ushort CardNo, ushort Crd, double percent)
        {
            // percent is a double passed unchanged, with no range check at this layer.
            return LTDMC.dmc_conti_change_speed_ratio( CardNo, Crd, percent );
        }
        //设置或读取Lookahead实现的连续插补模式
        // Lookahead（前瞻）功能对连续插补缓冲区输入的数由实时计算，对其轨迹转折处的速度进行优化，调整，实现转折减速，
        //能在不同程度上在保证运行速度的同时兼顾运行精度。此功能对精雕机和轨迹规划的优化能得到较好的处理效果。
        public short conti_set_lookahead_mode(ushort CardNo, ushort Crd,
                                                ushort enable,int LookaheadSegments, double PathError, double LookaheadAcc)
        {
            // LookaheadSegments is a signed int, and PathError and LookaheadAcc are doubles, all
            // forwarded in order. conti_set_lookahead_Acc further down sets a UInt32 value through
            // a separate native call.
            return LTDMC.dmc_conti_set_lookahead_mode( CardNo, Crd, enable, LookaheadSegments, PathError, LookaheadAcc );
        }

        public short conti_get_lookahead_mode(ushort CardNo, ushort Crd,
                                                ref ushort enable, ref int LookaheadSegments, ref double PathError, ref double LookAheadAcc)
        {
            // Returns the four values by ref, in the order conti_set_lookahead_mode takes them.
            return LTDMC.dmc_conti_get_lookahead_mode( CardNo, Crd, ref enable, ref LookaheadSegments, ref PathError,ref LookAheadAcc);
        }

        //设置连续位置插补合成速度规划
        public short conti_set_profile(ushort CardNo, ushort Crd, double Min_Vel, double Max_vel, double Tacc, double Tdec, double Stop_Vel)
        {
            // Same five-value shape as set_profile, but addressed by coordinate system Crd.
            // conti_set_profile_unit below calls a different native function with the same
            // arguments.
            return LTDMC.dmc_conti_set_profile( CardNo, Crd, Min_Vel, Max_vel, Tacc, Tdec, Stop_Vel );
        }
        // ************ 当量化参数的功能函数 ************
        // 连续位置插补合成速度规划（插补速度单位）。
        public short conti_set_profile_unit(ushort CardNo, ushort Crd, 
                                            double Min_Vel, double Max_vel, 
                                            double Tacc, double Tdec, 
                                            double Stop_Vel)
        {
            return LTDMC.dmc_conti_set_profile_unit( CardNo, Crd, Min_Vel, Max_vel, Tacc, Tdec, Stop_Vel );
        }

        // 设置指定插补缓存区（FIFO）插入多轴相对或绝对直线插补运动段。（插补)
        // posi_mode取值0为相对位置运动，非0为绝对运动
        //位置单位当量化输入输出函数直线插补.
        //此类插补函数，其位置使用工程单位，即用户根据需要设置当量完成换算。当量设置参考设置轴参数函数。
        public short conti_line_unit(ushort CardNo, ushort Crd, 
                                     ushort AxisNum, ushort[] AxisList,
                                     double[] Target_Pos, ushort posi_mode, int mark)
        {
            // Unlike conti_line, positions are doubles here, and a mark int is forwarded together
            // with the segment.
            return LTDMC.dmc_conti_line_unit(CardNo, Crd, AxisNum, AxisList, Target_Pos, posi_mode, mark);
        }

        //圆弧插补 – 用目标位置和圆心位置作为参数，必须使用当量化输入输出。
        public short conti_arc_move_center_unit(ushort CardNo, ushort Crd,
                                                    ushort AxisNum, ushort[] AxisList,
                                                    double[] Target_Pos, double[] Cen_Pos,
                                                    ushort Arc_Dir, int Circle,
                                                    ushort posi_mode, int mark)
        {
            // Circle is a signed int forwarded alongside Arc_Dir. The non-unit conti arc wrappers
            // have no such argument.
            return LTDMC.dmc_conti_arc_move_center_unit(CardNo, Crd, AxisNum, AxisList, Target_Pos, Cen_Pos, Arc_Dir, Circle, posi_mode, mark);
        }

        //圆弧插补 – 用目标位置和圆弧半径作为参数，必须使用当量化输入输出。
        public short conti_arc_move_radius_unit(ushort CardNo, ushort Crd,
                                                    ushort AxisNum, ushort[] AxisList,
                                                    double[] Target_Pos, double Arc_Radius,
                                                    ushort Arc_Dir, int Circle,
                                                    ushort posi_mode, int mark)
        {
            // Same as the centre form, with a single double radius instead of a centre array; mark
            // is forwarded last.
            return LTDMC.dmc_conti_arc_move_radius_unit(CardNo, Crd, AxisNum, AxisList,
                                                      Target_Pos, Arc_Radius, Arc_Dir,
                                                      Circle, posi_mode, mark);
        }


        //圆弧插补 – 用目标位置和圆弧中经过圆心作为参数，必须使用当量化输入输出。
        public short conti_arc_move_3points_unit(ushort CardNo, ushort Crd,
                                                    ushort AxisNum, ushort[] AxisList,
                                                    double[] Target_Pos, double[] Mid_Pos,
                                                    int Circle, ushort posi_mode, int mark)
        {
            return LTDMC.dmc_conti_arc_move_3points_unit(CardNo, Crd, AxisNum, AxisList,
                                                       Target_Pos, Mid_Pos, Circle, posi_mode, mark);
        }
        // 查询插补状态
        //0  插补停止 -1  插补忙 -2  参数错误
        public short conti_get_run_state(ushort CardNo, ushort Crd)
        {
            // Returns the native short unchanged, so negative state codes reach the caller with
            // their sign. In the wrappers that cast to ushort, -1 would read as 65535.
            return LTDMC.dmc_conti_get_run_state(CardNo, Crd);
        }

        // 设置或获取CAN节点的链路信息。当NodeNum为1时，可设置本地链路信息，此时state为硬件强制设置状态。当NodeNum为其他时，可设置ECI总线上的节点链路信息，当state为eCAT_DISCONNECT时，通信断开。
        public short set_can_state(ushort CardNo, ushort NodeNum, ushort state, ushort baud)
        {
            // NodeNum, state and baud are forwarded as raw ushort codes. get_can_state returns
            // only NodeNum and state, so this pair does not read the baud rate back.
            return LTDMC.dmc_set_can_state(CardNo, NodeNum, state, baud);
        }
        public short get_can_state(ushort CardNo, ref ushort NodeNum, ref ushort state)
        {
            return LTDMC.dmc_get_can_state(CardNo, ref NodeNum,ref state);
        }
        public short get_can_errcode(ushort CardNo, ref ushort Errcode)
        {
            // Errcode comes back by ref. The short returned is the call's own status, separate
            // from the CAN error code.
            return LTDMC.dmc_get_can_errcode(CardNo, ref Errcode);
        }

        // 输出CAN端口IO输出电平
        public short write_can_outbit(ushort CardNo, ushort Node,ushort bitno, ushort on_off)
        {
            // Node selects the CAN node and bitno the bit. The card-local write_outbit has no Node
            // argument.
            return LTDMC.dmc_write_can_outbit(CardNo, Node, bitno, on_off);
        }

        // 读取CAN端口IO输出电平状态值
        public short read_can_outbit(ushort CardNo, ushort Node,ushort bitno)
        {
            return LTDMC.dmc_read_can_outbit(CardNo, Node, bitno);
        }

        //读取指定通用数字量输入口的电平
        public short read_can_inbit(ushort CardNo, ushort Node,ushort bitno)
        {
            return LTDMC.dmc_read_can_inbit(CardNo, Node, bitno);
        }

        // 输出指定通用数字量输出口的电平（32通道）
        public short write_can_outport(ushort CardNo, ushort Node, UInt32 outport_val)
        {
            // Writes a whole 32-bit value to a node with no mask argument, unlike write_outport,
            // which takes IoMask.
            return LTDMC.dmc_write_can_outport(CardNo, Node, outport_val);
        }
        // 读取CAN端口IO输出电平状态值
        public UInt32 read_can_outport(ushort CardNo, ushort Node)
        {
            return LTDMC.dmc_read_can_outport(CardNo,Node);
        }
        // 读取指定端口的IO电平值
        public UInt32 read_can_inport(ushort CardNo, ushort Node)
        {
            // Returns the native UInt32 for the node's inputs unchanged, with no status code.
            return LTDMC.dmc_read_can_inport(CardNo, Node);
        }

        //GA-6xxx/7xxx控制卡的PWM功能函数
	    //设置或读取驱动板PWM输出的启动功能。
        public short set_pwm_enable(ushort CardNo, ushort enable)
        {
            return LTDMC.dmc_set_pwm_enable(CardNo,enable);
        }
        public short get_pwm_enable(ushort CardNo, ref ushort enable)
        {
            return LTDMC.dmc_get_pwm_enable(CardNo, ref enable);
        }

        //设置指定插补缓存区插PWM输出，控制PWM输出实现等待时输出操作。
        public short conti_set_pwm_output(ushort CardNo, ushort Crd, ushort pwm_no, double fDuty, double fFre)
        {
            // Takes the same fDuty and fFre pair as set_pwm_output, but is addressed by Crd as
            // well as pwm_no.
            return LTDMC.dmc_conti_set_pwm_output(CardNo, Crd, pwm_no, fDuty, fFre);
        }

        //用于设置或读取驱动板PWM输出电压波形。
        public short set_pwm_output(ushort CardNo, ushort pwm_no, double fDuty, double fFre)
        {
            return LTDMC.dmc_set_pwm_output(CardNo,pwm_no, fDuty, fFre);
        }
        public short get_pwm_output(ushort CardNo, ushort pwm_no, ref double fDuty, ref double fFre)
        {
            // Duty and frequency come back by ref for one pwm_no channel.
            return LTDMC.dmc_get_pwm_output(CardNo, pwm_no, ref fDuty, ref fFre);
        }

        //位置匹配延时输出
        // 设置指定轴的运动到起始点后延时指定时间或插补运动到起始点后延时距离等待指定时间进行IO输出，
        //并设置反向电平输出时间宽度。
        public short conti_delay_outbit_to_start(ushort CardNo, ushort Crd, ushort bitno, ushort on_off, double delay_value,
                ushort delay_mode, double ReverseTime)
        {
            // delay_value and ReverseTime are both doubles, and delay_mode is a separate ushort
            // code. All seven arguments are forwarded in order.
            return LTDMC.dmc_conti_delay_outbit_to_start(CardNo, Crd, bitno, on_off, delay_value, delay_mode, ReverseTime);
        }
        //设置指定轴的运动到起始点后再运动延时距离之后进行IO输出，并设置反向电平输出时间宽度。
        public short conti_delay_outbit_to_stop(ushort CardNo, ushort Crd, ushort bitno, ushort on_off, double delay_time, double ReverseTime)
        {
            // Unlike the to_start variant there is no mode argument; delay_time is forwarded
            // without a selector.
            return LTDMC.dmc_conti_delay_outbit_to_stop(CardNo, Crd,bitno, on_off, delay_time, ReverseTime);
        }
        //设置指定轴运动到起始点再运动到终止点前一段距离再进行IO输出，并设置反向电平输出时间宽度。
        public short conti_ahead_outbit_to_stop(ushort CardNo, ushort Crd, ushort bitno, ushort on_off, 
                                                double ahead_value, ushort ahead_mode, double ReverseTime)
        {
            // ahead_value and ahead_mode take the positions that delay_value and delay_mode take
            // in the to_start variant.
            return LTDMC.dmc_conti_ahead_outbit_to_stop(CardNo, Crd, bitno, on_off, ahead_value,ahead_mode, ReverseTime);
        }

        //连续插补延时
        //设置指定插补缓存区（FIFO）插入延时一个指定时间的延时段，并在起始时刻对程序内mark变量进行赋值。
        public short conti_delay(ushort CardNo, ushort Crd, double delay_time, int mark)
        {
            // mark is forwarded with the delay to the four-argument native dmc_conti_delay. The
            // two-argument overload above sends no mark.
            return LTDMC.dmc_conti_delay(CardNo, Crd, delay_time, mark);
        }

        // DA连续插补IO与DA输出相关函数
        // 设置指定插补缓存区（FIFO）插入等待输入电平一个指定时间的功能段。
        public short conti_wait_input(ushort CardNo, ushort Crd, ushort bitno, ushort on_off, double TimeOut, long mark)
        {
            // mark is a C# long, which is 64-bit, unlike the int mark of the other conti wrappers.
            // TimeOut is a double.
            return LTDMC.dmc_conti_wait_input(CardNo,Crd,bitno,on_off, TimeOut, mark);
        }

        // 设置指定插补缓存区（FIFO）插入增加精确位置输出功能。
        public short conti_accurate_outbit_unit(ushort CardNo, ushort Crd, ushort cmp_no,ushort on_off, 
                                                ushort map_axis,  double abs_pos, ushort pos_source, double ReverseTime)
        {
            // cmp_no, map_axis and pos_source are ushort codes, and abs_pos is a double position.
            // All eight arguments go through in order.
            return LTDMC.dmc_conti_accurate_outbit_unit(CardNo,Crd,cmp_no,on_off,
                                                  map_axis, abs_pos, pos_source, ReverseTime);
        }
        //设置指定插补缓存区（FIFO）插入增加输出IO功能。
        public short conti_write_outbit(ushort CardNo, ushort Crd, ushort bitno,ushort on_off, double ReverseTime)
        {
            return LTDMC.dmc_conti_write_outbit(CardNo,Crd,bitno,on_off,ReverseTime);
        }

        //控制卡新功能函数
        //Backlash补偿
        public short set_backlash(ushort CardNo, ushort axis, int backlash)
        {
            // backlash is a signed int. set_backlashTime below sets a separate double through its
            // own native call.
            return LTDMC.dmc_set_backlash(CardNo, axis, backlash);
        }
        public short get_backlash(ushort CardNo, ushort axis, ref int backlash)
        {
            return LTDMC.dmc_get_backlash(CardNo, axis, ref backlash);
        }

        public short set_backlashTime(ushort CardNo, ushort axis, double BacklashTime)
        {
            return LTDMC.dmc_set_backlashTime(CardNo, axis, BacklashTime);
        }

        public short get_backlashTime(ushort CardNo, ushort axis, ref double BacklashTime)
        {
            return LTDMC.dmc_get_backlashTime(CardNo, axis, ref BacklashTime);
        }

        //Vector运动曲线选择
        public short set_move_vector_curve(ushort CardNo, ushort crd, ushort CurveType, double EvenTime)
        {
            return LTDMC.dmc_set_move_vector_curve(CardNo, crd, CurveType, EvenTime);
        }
        public short get_move_vector_curve(ushort CardNo, ushort crd, ref ushort CurveType, ref double EvenTime)
        {
            return LTDMC.dmc_get_move_vector_curve(CardNo, crd, ref CurveType, ref EvenTime);
        }

        //Lookahead重要功能之一：Acc加速度 设置和读取Lookahead的Acc个数
        public short conti_set_lookahead_Acc(ushort CardNo,ushort Crd,UInt32 LookaheadAcc)
        {
            // LookaheadAcc is UInt32 here, while conti_set_lookahead_mode takes a double of the
            // same name. The two reach different native functions.
            return LTDMC.dmc_conti_set_lookahead_Acc(CardNo, Crd, LookaheadAcc);
        }
        public short conti_get_lookahead_Acc(ushort CardNo, ushort Crd, ref UInt32 LookaheadAcc)
        {
            return LTDMC.dmc_conti_get_lookahead_Acc(CardNo, Crd, ref LookaheadAcc);
        }

        //Equiv 当量设置和获取
        public short set_equiv(ushort CardNo, ushort axis, double equiv)
        {
            // equiv is a per-axis double forwarded unchanged. No check at this layer rejects zero
            // or negative values.
            return LTDMC.dmc_set_equiv(CardNo, axis, equiv);
        }
        public short get_equiv(ushort CardNo, ushort axis, ref double equiv)
        {
            return LTDMC.dmc_get_equiv(CardNo, axis, ref equiv);
        }

        // vector直线插补速度设置
        public short set_vector_profile_unit(ushort CardNo, ushort Crd, double Min_Vel, double Max_Vel,
                                                double Tacc, double Tdec, double Stop_Vel)
        {
            // Takes the same five doubles as set_vector_profile_multicoor minus s_para, but calls
            // a different native function and does not touch the S-curve setting.
            return LTDMC.dmc_set_vector_profile_unit(CardNo, Crd, Min_Vel, Max_Vel, Tacc, Tdec, Stop_Vel);
        }
        public short get_vector_profile_unit(ushort CardNo, ushort Crd, ref double Min_Vel, ref double Max_Vel,
                                                ref double Tacc, ref double Tdec, ref double Stop_Vel)
        {
            return LTDMC.dmc_get_vector_profile_unit(CardNo, Crd, ref Min_Vel, ref Max_Vel, ref Tacc, ref Tdec, ref Stop_Vel);
        }

        //设置及获取Vector插补S段加减速时间参数：
        public short set_vector_s_profile(ushort CardNo, ushort Crd, ushort s_mode, double s_para)
        {
            // Unlike set_vector_profile_multicoor, which fixes the mode at 0, this passes any
            // s_mode through. get_vector_s_profile takes the mode by value as a selector.
            return LTDMC.dmc_set_vector_s_profile(CardNo, Crd, s_mode, s_para);
        }
        public short get_vector_s_profile(ushort CardNo, ushort Crd, ushort s_mode, ref double s_para)
        {
            return LTDMC.dmc_get_vector_s_profile(CardNo, Crd, s_mode, ref s_para);
        }

        //设置指定插补缓存区（FIFO）插入多轴相对或绝对直线插补运动段。（插补坐标系的当量单位为mm和inch）
        // posi_mode取值0为相对位置运动，非0为绝对运动
        public short line_unit(ushort CardNo, ushort Crd,
                                    ushort AxisNum, ushort[] AxisList,
                                   double[] Target_Pos, ushort posi_mode)
        {
            // Has no mark argument and no conti_ prefix: this calls dmc_line_unit, a different
            // native function from the one behind conti_line_unit.
            return LTDMC.dmc_line_unit( CardNo, Crd, AxisNum, AxisList, Target_Pos, posi_mode);
        }

        //圆弧插补 – 用目标位置和圆心位置作为参数，必须使用当量化输入输出。
        public short arc_move_center_unit(ushort CardNo, ushort Crd,
                                            ushort AxisNum, ushort[] AxisList,
                                            double[] Target_Pos, double[] Cen_Pos,
                                            ushort Arc_Dir, int Circle, ushort posi_mode)
        {
            // Same arguments as conti_arc_move_center_unit without the mark, forwarded to
            // dmc_arc_move_center_unit.
            return LTDMC.dmc_arc_move_center_unit( CardNo, Crd, AxisNum, AxisList, Target_Pos,
                                                Cen_Pos, Arc_Dir, Circle, posi_mode);
        }
        //圆弧插补 – 用目标位置和圆弧半径作为参数，必须使用当量化输入输出。
        public short arc_move_radius_unit(ushort CardNo, ushort Crd,
                                                ushort AxisNum, ushort[] AxisList,
                                                double[] Target_Pos, double Arc_Radius,
                                                ushort Arc_Dir, int Circle

, ushort posi_mode)
        {
            return LTDMC.dmc_arc_move_radius_unit( CardNo, Crd, AxisNum, AxisList,
                                                    Target_Pos, Arc_Radius, Arc_Dir,
                                                    Circle, posi_mode);
        }
        //圆弧插补 – 用目标位置和圆弧中经过圆心作为参数，必须使用当量化输入输出。
        public short arc_move_3points_unit(ushort CardNo, ushort Crd,
                                                ushort AxisNum, ushort[] AxisList,
                                                double[] Target_Pos, double[] Mid_Pos,
                                                int Circle, ushort posi_mode)
        {
            return LTDMC.dmc_arc_move_3points_unit( CardNo, Crd, AxisNum, AxisList, 
                                                  Target_Pos, Mid_Pos, Circle, posi_mode);
        }

        public short read_current_speed_unit(ushort CardNo, ushort Axis, ref double current_speed)
        {
            // The speed comes back by ref as a double, with the short status returned separately,
            // unlike read_current_speed, which returns the speed itself and no status.
            return LTDMC.dmc_read_current_speed_unit( CardNo, Axis, ref current_speed );
        }

        //GFM.2F的电子齿轮功能
        /*
        电子齿轮的设定原则：
        设置从动轴的运动速度比其主动轴、跟随轴的主动轴和跟随轴的减速比3 个参数设定决定。
        主轴速度 * 跟随轴的主动轴的减速比 / 跟随轴的从动轴的减速比 = 从动轴的运动速度
        
        注意：
        所谓 主动轴 和  从动轴 指的是跟随滚珠丝杠的运动部件方向。主动轴为离滚珠丝杠驱动方向进的一端；
        从动轴为离滚珠丝杠驱动方向近的一端。
        所谓  减速比 即 主动轮半径 ÷ 从动轮半径。

        例1：X轴：主轴号为3，跟随轴的主动轴的减速比 4，跟随轴的从动轴的减速比3，Y轴：主轴号为4，跟随轴的主动轴的减速比 6，跟随轴的从动轴的减速比1
        则：
        设定轴3与轴2的电子齿轮的比例是4：3，设定轴4与轴1的电子齿轮的比例是6：1
        函数调用：
        set_gear_follow_profile(Card,3,1,2,4/3); set_gear_follow_profile(Card,4,1,1,6);

        例2：如绘图仪的X和Y轴都采用齿轮齿条传动方式，且X轴方向主动轮和被动轮的齿轮数为10：20；Y轴方向主动轮和被动轮的齿轮数为10：30；则设置方案为
        set_gear_follow_profile(Card,2,1,1,10/20); set_gear_follow_profile(Card,3,1,1,10/30)
        */
        public short set_gear_follow_profile(ushort CardNo, ushort axis, ushort enable,
                                                ushort master_axis, double ratio)
        {
            // ratio is a double. Written in C# with integer literals, 4/3 evaluates to 1 and 10/20
            // to 0 before the conversion, so pass 4.0/3 or 10.0/20 to get 1.333 or 0.5.
            return LTDMC.dmc_set_gear_follow_profile(CardNo, axis, enable, master_axis, ratio);
        }

        public short get_gear_follow_profile(ushort CardNo, ushort axis, ref ushort enable, 
                                                    ref ushort master_axis, ref double ratio)
        {
                // Returns enable, master_axis and ratio by ref, in the order the setter takes
                // them.
                return LTDMC.dmc_get_gear_follow_profile(CardNo,axis,ref enable,ref master_axis,ref ratio);
        }

        //PMAC固件下载功能接口
        public short download_firmware(ushort CardNo, string FileName)
        {
            // The firmware path is passed as given, with no existence check, as in
            // download_configfile. The native short result is returned unchanged.
            return LTDMC.dmc_download_firmware(CardNo,FileName);
        }

        //GA-4xxx卡的da功能
        //设置指定DA输出通道模拟量
        public short set_da_enable(ushort CardNo, ushort enable)
        {
            return LTDMC.dmc_set_da_enable(CardNo, enable);
        }
        public short get_da_enable(ushort CardNo, ref ushort enable)
        {
            return LTDMC.dmc_get_da_enable(CardNo, ref enable);
        }

        //设置指定DA输出通道模拟量电压
        public short set_da_output(ushort CardNo, ushort channel, double Vout)
        {
            // Vout is a double for one channel, and nothing at this layer clamps it to a range.
            return LTDMC.dmc_set_da_output(CardNo, channel, Vout);
        }
        public short get_da_output(ushort CardNo, ushort channel, ref double Vout)
        {
            return LTDMC.dmc_get_da_output(CardNo, channel, ref Vout);
        }

        //设置/读取连续插补S段加减速参数，S段平滑时间和S段模式。
        public short conti_set_s_profile(ushort CardNo,ushort Crd,ushort s_mode, double s_para)
        {
            // Crd-level counterpart of set_vector_s_profile, reaching dmc_conti_set_s_profile with
            // the same s_mode and s_para shape.
            return LTDMC.dmc_conti_set_s_profile(CardNo, Crd, s_mode, s_para);
        }

        //设置插补圆角过度类型值：0-圆弧过度；1-方角（圆角）过度。
        public short conti_set_blend(ushort CardNo, ushort Crd, ushort enable)
        {
            // enable is forwarded as a raw ushort code, with no translation here between the
            // transition types the comment above names.
            return LTDMC.dmc_conti_set_blend(CardNo,Crd, enable);
        }
        #endregion
    }
}
