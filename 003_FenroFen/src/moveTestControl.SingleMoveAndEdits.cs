/*
 * Starts single-axis moves on a motion card from settings held in the shared DataTable m_table,
 * and writes edits from four settings grids back into that table. Each grid's CellValueChanged
 * handler checks the edited cell and calls writeTable with a group code: "5" or "6" for the
 * single-axis grids, "7" or "8" for the multi-axis grids. writeTable updates the 配置值 column of the
 * matching row. TestStartSingle later reads groups "0", "5" and "6" from the same table and,
 * depending on m_cardType, calls one card library per selected axis. m_cardNo, m_cardType and
 * m_totalAxisNum are fields set outside this file, and a m_cardNo of -1 stops TestStartSingle
 * before any card call.
 */
using System;
using System.Windows.Forms;
using System.IO.Ports;
using System.Data.OleDb;
using System.Data;


namespace FenroFen
{
    public partial class moveTestControl : UserControl
    {
        #region " 单轴点位运动 "

        /// <summary>
        /// 单轴点位运动
        /// </summary>
        public void TestStartSingle()
        {
            // The axis count comes from the 轴数 column of a row whose 配置类型 is "0". If several such
            // rows exist, the last one wins, and any count below 2 is raised to 2, so "1" becomes
            // 2. There is no try block here, so a non-numeric 轴数 throws a FormatException out of
            // this method.
            int axisNum = 2;
            int m_index = 0;
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string type = row["配置类型"].ToString();
                    if (type == "0")
                    {
                        string num = row["轴数"].ToString();
                        axisNum = int.Parse(num);
                        if (axisNum < 2)
                        {
                            axisNum = 2;
                        }
                    }
                }
            }

            // Slot n-1 holds axis n, so axis 1 uses slot 0. Axis numbers must stay within 1..32,
            // the length of this array and the parameter arrays below. Slots that no row sets stay
            // 0, which means the axis is not selected.
            int[] m_axisSel = new int[32];

            //轴选择值
            for (m_index = 1; m_index <= axisNum; m_index++)
            {
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow row in m_table.Rows)
                    {
                        string type = row["配置类型"].ToString();
                        string item = row["配置项"].ToString();
                        string num = row["轴数"].ToString();
                        string value = row["配置值"].ToString();
                        int num_value = int.Parse(num);
                        // Only the group "5" row named 运动轴选择 for this axis counts. A 配置值 of "1"
                        // selects the axis and "0" clears it. Any other text leaves the slot as it
                        // was. writeTable stores checkbox edits as "1"/"0", which is the form read
                        // here.
                        if (type == "5" && item == "运动轴选择" && num_value == m_index)
                        {
                            if (value == "1")
                            {
                                m_axisSel[m_index - 1] = 1;
                            }
                            if (value == "0")
                            {
                                m_axisSel[m_index - 1] = 0;
                            }
                        }
                    }
                }
            }

            //寻找方向 0：负向；1：正向
            int[] m_searchHomeDir = new int[32];
            // Per-axis motion settings, indexed the same way as m_axisSel. An axis with no
            // matching row keeps 0 in every array.
            double[] m_runVel = new double[32];
            double[] m_startVel = new double[32];
            double[] m_stopVel = new double[32];
            double[] m_accSpeed = new double[32];
            double[] m_decSpeed = new double[32];
            double[] m_SCoefficient = new double[32];
            long[] m_sTargetPos = new long[32];

            // Filled by get_homemode in the homing branch and then handed back to set_homemode.
            // One set of variables serves all axes, and each axis overwrites it with its own read
            // before use.
            ushort m_homeMode = 0;
            ushort m_loopCount = 0;
            ushort offsetMode = 0;
            double positiveOffset = 0;

            // 0：相对坐标运动,1：绝对坐标运动
            int m_posType = 0;

            // 模式选择 0：回原点运动,1：单轴速度运动 ,2：单轴定长运动
            int m_moveModeSel = 0;

            // 0：梯形运动,1：S曲线运动
            int m_sProfile = 0;

            //运动参数设置
            string m_strName = "";

            // The group "6" checks below do not depend on the axis, so each pass of this loop
            // gives the same result for them. When several rows match, the last row wins. If a
            // value matches none of the listed names, the default 0 stays: homing, relative
            // coordinates and trapezoid profile.
            for (m_index = 1; m_index <= axisNum; m_index++)
            {
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow row in m_table.Rows)
                    {
                        string type = row["配置类型"].ToString();
                        string name = row["配置名称"].ToString();
                        string item = row["配置项"].ToString();
                        string value = row["配置值"].ToString();
                        string content = row["内容"].ToString();
                        string num = row["轴数"].ToString();
                        int num_value = int.Parse(num);

                        // Each setting row must have 配置类型 "5", 配置名称 单轴运动参数设置, the right 配置项 and
                        // the current axis number. double.Parse throws on text that is not a
                        // number.
                        if (type == "5" && name == "单轴运动参数设置" && item == "最大速度(p/s)" && num_value == m_index)
                        {
                            m_runVel[m_index - 1] = double.Parse(value);
                        }
                        if (type == "5" && name == "单轴运动参数设置" && item == "起始速度(p/s)" && num_value == m_index)
                        {
                            m_startVel[m_index - 1] = double.Parse(value);
                        }
                        if (type == "5" && name == "单轴运动参数设置" && item == "终止速度(p/s)" && num_value == m_index)
                        {
                            m_stopVel[m_index - 1] = double.Parse(value);
                        }
                        // Either item name is accepted and both fill the same slot. If an axis has
                        // rows under both names, the later row's value is kept.
                        if (type == "5" && name == "单轴运动参数设置" && (item == "加速度" || item == "加速时间(s)"))
                        {
                            if (num_value == m_index)
                            {
                                m_accSpeed[m_index - 1] = double.Parse(value);
                            }
                        }
                        if (type == "5" && name == "单轴运动参数设置" && (item == "减速度" || item == "减速时间(s)"))
                        {
                            if (num_value == m_index)
                            {
                                m_decSpeed[m_index - 1] = double.Parse(value);
                            }
                        }
                        if (type == "5" && name == "单轴运动参数设置" && (item == "S段系数" || item == "S段时间(s)"))
                        {
                            if (num_value == m_index)
                            {
                                m_SCoefficient[m_index - 1] = double.Parse(value); ;
                            }
                        }
                        // The end position is parsed as a long. The move calls below convert it to
                        // int before sending it.
                        if (type == "5" && name == "单轴运动参数设置" && item == "终点位置" && num_value == m_index)
                        {
                            m_sTargetPos[m_index - 1] = long.Parse(value);
                        }
                        // Only the exact text 正向 gives 1. Any other text, including an empty cell,
                        // gives 0. This array is later used as the direction for homing and
                        // velocity moves, and as a sign for fixed-length moves.
                        if (type == "5" && name == "单轴运动参数设置" && item == "运动方向" && num_value == m_index)
                        {
                            m_strName = "正向";
                            if (value == m_strName)
                            {
                                m_searchHomeDir[m_index - 1] = 1;
                            }
                            else
                            {
                                m_searchHomeDir[m_index - 1] = 0;
                            }
                        }
                        // Maps the move mode name to 0 (homing), 1 (velocity move) or 2
                        // (fixed-length move), which is the value the switch below uses.
                        if (type == "6" && item == "运动方式选择")
                        {
                            m_strName = "回原点";
                            if (value == m_strName)
                            {
                                m_moveModeSel = 0;
                            }

                            m_strName = "单轴速度运动";
                            if (value == m_strName)
                            {
                                m_moveModeSel = 1;
                            }

                            m_strName = "单轴定长运动";
                            if (value == m_strName)
                            {
                                m_moveModeSel = 2;
                            }
                        }
                        // Maps 相对坐标 to 0 and 绝对坐标 to 1. pmove receives this number directly as its
                        // last argument.
                        if (type == "6" && item == "位置坐标类型")
                        {
                            m_strName = "相对坐标";
                            if (value == m_strName)
                            {
                                m_posType = 0;
                            }

                            m_strName = "绝对坐标";
                            if (value == m_strName)
                            {
                                m_posType = 1;
                            }
                        }
                        // Maps 梯形 to 0 and S型 to 1. The card branches use this value to choose
                        // between trapezoid and S-curve calls.
                        if (type == "6" && item == "速度曲线类型")
                        {
                            m_strName = "梯形";
                            if (value == m_strName)
                            {
                                m_sProfile = 0;
                            }
                            m_strName = "S型";
                            if (value == m_strName)
                            {
                                m_sProfile = 1;
                            }
                        }
                    }
                }
            }

            // The method returns only after all parsing is done, so a parsing exception is still
            // thrown even when no card is open.
            if (m_cardNo == -1)
            {
                return;
            }

            // res and retVal hold library return codes. Only the LTDMC branches pass them to
            // OutputForm.WriteResult.
            ushort cardn = (ushort)m_cardNo;
            ushort res = 0;
            short retVal = 0;

            switch (m_moveModeSel)
            {
                // 回原点
                case 0:
                    // The loop runs to the field m_totalAxisNum, not the local axisNum read above.
                    // The card's axis number is zero-based, so table axis 1 is sent as axis 0.
                    for (m_index = 1; m_index <= m_totalAxisNum; m_index++)
                    {
                        if (m_axisSel[m_index - 1] == 1)
                        {
                            // Anything other than 1 becomes 0, so home_move receives only 0 or 1.
                            m_searchHomeDir[m_index - 1] = m_searchHomeDir[m_index - 1] == 1 ? 1 : 0;

                            // All of these models go through the same library object,
                            // CardFunction.m_LTDMC.
                            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00"
                                || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC3410" || m_cardType == "DMC5410"
                                 || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                            {
                                // Only these two models get set_move_curve with the profile
                                // choice. The other LTDMC models get only set_s_profile, which is
                                // sent with the configured coefficient whether m_sProfile is 0 or
                                // 1.
                                if (m_cardType == "DMC5801" || m_cardType == "DMC5401")
                                {
                                    CardFunction.m_LTDMC.set_move_curve(cardn, (ushort)(m_index - 1), (ushort)m_sProfile, 1);
                                }
                                res = CardFunction.m_LTDMC.set_s_profile(cardn, (ushort)(m_index - 1), 0, m_SCoefficient[m_index - 1]);
                                // Each return code is logged under the name of the call that
                                // produced it.
                                OutputForm.WriteResult("set_s_profile", (short)res);

                                res = CardFunction.m_LTDMC.set_profile(cardn, (ushort)(m_index - 1), m_startVel[m_index - 1], m_runVel[m_index - 1], m_accSpeed[m_index - 1], m_decSpeed[m_index - 1], m_stopVel[m_index - 1]);
                                OutputForm.WriteResult("set_profile", (short)res);

                                // The current homing settings are read first, so set_homemode can
                                // pass back positiveOffset, offsetMode and m_loopCount unchanged
                                // while supplying the configured direction.
                                res = CardFunction.m_LTDMC.get_homemode(cardn, (ushort)(m_index - 1), ref m_homeMode, ref positiveOffset, ref offsetMode, ref m_loopCount);
                                OutputForm.WriteResult("get_homemode", (short)res);

                                res = CardFunction.m_LTDMC.set_homemode(cardn, (ushort)(m_index - 1), (ushort)m_searchHomeDir[m_index - 1], positiveOffset, offsetMode, m_loopCount);
                                OutputForm.WriteResult("set_homemode", (short)res);

                                // The latch settings are read so their index and edge values can
                                // be kept, then written back with a first setting of 1. The latch
                                // flag is reset before home_move starts. None of these three
                                // return codes is logged.
                                if (offsetMode == 7)    // 增加锁存回零
                                {
                                    ushort ltcProt = 0;
                                    ushort ltcIndex = 0;
                                    ushort ltcUpDown = 0;
                                    res = CardFunction.m_LTDMC.get_homelatch_mode(cardn, (ushort)(m_index - 1), ref ltcProt, ref ltcIndex, ref ltcUpDown);
                                    res = CardFunction.m_LTDMC.set_homelatch_mode(cardn, (ushort)(m_index - 1), 1, ltcIndex, ltcUpDown);
                                    res = CardFunction.m_LTDMC.reset_homelatch_flag(cardn, (ushort)(m_index - 1));
                                }


                                // Homing starts in direction 0 or 1. Its return code is stored in
                                // res but not logged.
                                res = CardFunction.m_LTDMC.home_move(cardn, (ushort)(m_index - 1), (ushort)m_searchHomeDir[m_index - 1]);
                            }

                            // This model gets both set_profile and set_st_profile. The S
                            // coefficient is multiplied by 1000 and truncated to int, so 0.05 is
                            // sent as 50 and 0.0125 as 12. Its set_homemode receives m_runVel in
                            // the fourth position, where the LTDMC branch passes positiveOffset.
                            if (m_cardType == "DMC2410C")
                            {
                                res = CardFunction.m_2410C.set_profile(cardn, (ushort)(m_index - 1), m_startVel[m_index - 1], m_runVel[m_index - 1], m_accSpeed[m_index - 1], m_decSpeed[m_index - 1], m_stopVel[m_index - 1]);
                                CardFunction.m_2410C.set_st_profile(cardn, (ushort)(m_index - 1), m_startVel[m_index - 1], m_runVel[m_index - 1], m_accSpeed[m_index - 1], m_decSpeed[m_index - 1], (int)(m_SCoefficient[m_index - 1] * 1000), 0, m_stopVel[m_index - 1]);
                                res = CardFunction.m_2410C.get_homemode(cardn, (ushort)(m_index - 1), ref m_homeMode, ref positiveOffset, ref offsetMode, ref m_loopCount);
                                res = CardFunction.m_2410C.set_homemode(cardn, (ushort)(m_index - 1), (ushort)m_searchHomeDir[m_index - 1], m_runVel[m_index - 1], offsetMode, m_loopCount);
                                res = CardFunction.m_2410C.home_move(cardn, (ushort)(m_index - 1), (ushort)m_searchHomeDir[m_index - 1]);
                            }

                            // The S coefficient is sent only for an S-curve profile. A trapezoid
                            // profile sends 0. The homing settings are handled as in the 2410C
                            // branch, again with m_runVel in the fourth set_homemode argument.
                            if (m_cardType == "DMC5480")
                            {
                                if (m_sProfile == 0)
                                {
                                    CardFunction.m_5480.set_s_profile(cardn, (ushort)(m_index - 1), 0, 0);
                                }
                                else
                                {
                                    CardFunction.m_5480.set_s_profile(cardn, (ushort)(m_index - 1), 0, m_SCoefficient[m_index - 1]);
                                }

                                CardFunction.m_5480.set_profile(cardn, (ushort)(m_index - 1), m_startVel[m_index - 1], m_runVel[m_index - 1], m_accSpeed[m_index - 1], m_decSpeed[m_index - 1], m_stopVel[m_index - 1]);
                                CardFunction.m_5480.get_homemode(cardn, (ushort)(m_index - 1), ref m_homeMode, ref positiveOffset, ref offsetMode, ref m_loopCount);
                                CardFunction.m_5480.set_homemode(cardn, (ushort)(m_index - 1), (ushort)m_searchHomeDir[m_index - 1], m_runVel[m_index - 1], offsetMode, m_loopCount);
                                CardFunction.m_5480.home_move(cardn, (ushort)(m_index - 1), (ushort)m_searchHomeDir[m_index - 1]);
                            }

                            // Handled the same way as the DMC5480 branch, through the
                            // CardFunction.m_1C80 library.
                            if (m_cardType == "DMC1C80")
                            {
                                if (m_sProfile == 0)
                                {
                                    CardFunction.m_1C80.set_s_profile(cardn, (ushort)(m_index - 1), 0, 0);
                                }
                                else
                                {
                                    CardFunction.m_1C80.set_s_profile(cardn, (ushort)(m_index - 1), 0, m_SCoefficient[m_index - 1]);
                                }

                                CardFunction.m_1C80.set_profile(cardn, (ushort)(m_index - 1), m_startVel[m_index - 1], m_runVel[m_index - 1], m_accSpeed[m_index - 1], m_decSpeed[m_index - 1], m_stopVel[m_index - 1]);
                                CardFunction.m_1C80.get_homemode(cardn, (ushort)(m_index - 1), ref m_homeMode, ref positiveOffset, ref offsetMode, ref m_loopCount);
                                CardFunction.m_1C80.set_homemode(cardn, (ushort)(m_index - 1), (ushort)m_searchHomeDir[m_index - 1], m_runVel[m_index - 1], offsetMode, m_loopCount);
                                CardFunction.m_1C80.home_move(cardn, (ushort)(m_index - 1), (ushort)m_searchHomeDir[m_index - 1]);
                            }

                        }
                    }
                    break;

                // 单轴速度运动
                case 1:
                    // In velocity mode each selected axis is started with vmove at its maximum
                    // speed, in direction 0 or 1, after its profile is set.
                    for (m_index = 1; m_index <= m_totalAxisNum; m_index++)
                    {
                        if (m_axisSel[m_index - 1] == 1)
                        {
                            m_searchHomeDir[m_index - 1] = m_searchHomeDir[m_index - 1] == 1 ? 1 : 0;

                            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00"
                                || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00"
                                || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                            {
                                if (m_cardType == "DMC5801" || m_cardType == "DMC5401")
                                {
                                    // Unlike the homing and fixed-length branches, the last
                                    // argument here is 4.
                                    CardFunction.m_LTDMC.set_move_curve(cardn, (ushort)(m_index - 1), (ushort)m_sProfile, 4);
                                }
                                res = CardFunction.m_LTDMC.set_s_profile(cardn, (ushort)(m_index - 1), 0, m_SCoefficient[m_index - 1]);
                                OutputForm.WriteResult("set_s_profile", (short)res);
                                res = CardFunction.m_LTDMC.set_profile(cardn, (ushort)(m_index - 1), m_startVel[m_index - 1], m_runVel[m_index - 1], m_accSpeed[m_index - 1], m_decSpeed[m_index - 1], m_stopVel[m_index - 1]);
                                OutputForm.WriteResult("set_profile", (short)res);
                                res = CardFunction.m_LTDMC.vmove(cardn, (ushort)(m_index - 1), (ushort)m_searchHomeDir[m_index - 1], m_runVel[m_index - 1]);
                                OutputForm.WriteResult("vmove", (short)res);
                            }

                            // The profile choice selects the call pair. A trapezoid uses
                            // set_profile with vmove. An S-curve uses set_st_profile with s_vmove,
                            // which takes no speed argument.
                            if (m_cardType == "DMC2410C")
                            {
                                if (m_sProfile == 0)
                                {
                                    CardFunction.m_2410C.set_profile(cardn, (ushort)(m_index - 1), m_startVel[m_index - 1], m_runVel[m_index - 1], m_accSpeed[m_index - 1], m_decSpeed[m_index - 1], m_stopVel[m_index - 1]);
                                    CardFunction.m_2410C.vmove(cardn, (ushort)(m_index - 1), (ushort)m_searchHomeDir[m_index - 1], m_runVel[m_index - 1]);
                                }
                                else
                                {
                                    CardFunction.m_2410C.set_st_profile(cardn, (ushort)(m_index - 1), m_startVel[m_index - 1], m_runVel[m_index - 1], m_accSpeed[m_index - 1], m_decSpeed[m_index - 1], (int)(m_SCoefficient[m_index - 1] * 1000), 0, m_stopVel[m_index - 1]);
                                    CardFunction.m_2410C.s_vmove(cardn, (ushort)(m_index - 1), (ushort)m_searchHomeDir[m_index - 1]);
                                }
                            }

                            if (m_cardType == "DMC5480")
                            {
                                if (m_sProfile == 0)
                                {
                                    CardFunction.m_5480.set_s_profile(cardn, (ushort)(m_index - 1), 0, 0);
                                }
                                else
                                {
                                    CardFunction.m_5480.set_s_profile(cardn, (ushort)(m_index - 1), 0, m_SCoefficient[m_index - 1]);
                                }

                                // In velocity mode this model gets 0 for the start and stop
                                // velocities, in place of the configured values.
                                CardFunction.m_5480.set_profile(cardn, (ushort)(m_index - 1), 0, m_runVel[m_index - 1], m_accSpeed[m_index - 1], m_decSpeed[m_index - 1], 0);
                                CardFunction.m_5480.vmove(cardn, (ushort)(m_index - 1), (ushort)m_searchHomeDir[m_index - 1], m_runVel[m_index - 1]);
                            }

                            if (m_cardType == "DMC1C80")
                            {
                                if (m_sProfile == 0)
                                {
                                    CardFunction.m_1C80.set_s_profile(cardn, (ushort)(m_index - 1), 0, 0);
                                }
                                else
                                {
                                    CardFunction.m_1C80.set_s_profile(cardn, (ushort)(m_index - 1), 0, m_SCoefficient[m_index - 1]);
                                }

                                // Same as the DMC5480 call: start and stop velocities are 0, and
                                // only the maximum speed, acceleration and deceleration come from
                                // the table.
                                CardFunction.m_1C80.set_profile(cardn, (ushort)(m_index - 1), 0, m_runVel[m_index - 1], m_accSpeed[m_index - 1], m_decSpeed[m_index - 1], 0);
                                CardFunction.m_1C80.vmove(cardn, (ushort)(m_index - 1), (ushort)m_searchHomeDir[m_index - 1], m_runVel[m_index - 1]);
                            }
                        }
                    }
                    break;
                // 单轴定长运动
                case 2:
                    // Fixed-length moves use pmove. The configured end position times the sign set
                    // in the next step becomes the distance or target.
                    for (m_index = 1; m_index <= m_totalAxisNum; m_index++)
                    {
                        if (m_axisSel[m_index - 1] == 1)
                        {
                            // Here the direction becomes a sign, +1 or -1, that multiplies the
                            // distance. For example, an end position of 5000 with a direction
                            // other than "正向" is sent as -5000. An absolute target is sent as
                            // entered.
                            m_searchHomeDir[m_index - 1] = m_searchHomeDir[m_index - 1] == 1 || m_posType == 1 ? 1 : -1;

                            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00"
                                || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC3410" || m_cardType == "DMC5410"
                                 || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                            {
                                if (m_cardType == "DMC5801" || m_cardType == "DMC5401")
                                {
                                    // Here the set_move_curve result is captured as a short and
                                    // logged, unlike in the homing and velocity branches.
                                    retVal = CardFunction.m_LTDMC.set_move_curve(cardn, (ushort)(m_index - 1), (ushort)m_sProfile, 1);
                                    OutputForm.WriteResult("set_move_curve", retVal);
                                }

                                res = CardFunction.m_LTDMC.set_s_profile(cardn, (ushort)(m_index - 1), 0, m_SCoefficient[m_index - 1]);
                                OutputForm.WriteResult("set_s_profile", (short)res);

                                res = CardFunction.m_LTDMC.set_profile(cardn, (ushort)(m_index - 1), m_startVel[m_index - 1], m_runVel[m_index - 1], m_accSpeed[m_index - 1], m_decSpeed[m_index - 1], m_stopVel[m_index - 1]);
                                OutputForm.WriteResult("set_profile", (short)res);

                                // With a target of 2000 and a direction other than 正向, a relative
                                // move sends -2000, while an absolute move sends 2000. The axis
                                // number is added to the log label, so several axes give separate
                                // pmove1, pmove2 entries.
                                res = CardFunction.m_LTDMC.pmove(cardn, (ushort)(m_index - 1), (int)m_sTargetPos[m_index - 1] * m_searchHomeDir[m_index - 1], (ushort)m_posType);
                                OutputForm.WriteResult("pmove" + m_index.ToString(), (short)res);
                            }

                            // set_profile is sent with 0 as its last argument, then set_st_profile
                            // with the configured stop velocity. The profile choice then picks
                            // pmove or s_pmove.
                            if (m_cardType == "DMC2410C")
                            {
                                CardFunction.m_2410C.set_profile(cardn, (ushort)(m_index - 1), m_startVel[m_index - 1], m_runVel[m_index - 1], m_accSpeed[m_index - 1], m_decSpeed[m_index - 1], 0);
                                CardFunction.m_2410C.set_st_profile(cardn, (ushort)(m_index - 1), m_startVel[m_index - 1], m_runVel[m_index - 1], m_accSpeed[m_index - 1], m_decSpeed[m_index - 1], (int)(m_SCoefficient[m_index - 1] * 1000), 0, m_stopVel[m_index - 1]);

                                if (m_sProfile == 0)
                                {
                                    CardFunction.m_2410C.pmove(cardn, (ushort)(m_index - 1), (int)m_sTargetPos[m_index - 1] * m_searchHomeDir[m_index - 1], (ushort)m_posType);
                                }
                                else
                                {
                                    CardFunction.m_2410C.s_pmove(cardn, (ushort)(m_index - 1), (int)m_sTargetPos[m_index - 1] * m_searchHomeDir[m_index - 1], (ushort)m_posType);
                                }
                            }

                            // In this branch set_profile runs before set_s_profile, and start and
                            // stop velocities are 0. pmove receives the same signed value as the
                            // other models.
                            if (m_cardType == "DMC5480")
                            {
                                res = CardFunction.m_5480.set_profile(cardn, (ushort)(m_index - 1), 0, m_runVel[m_index - 1], m_accSpeed[m_index - 1], m_decSpeed[m_index - 1], 0);
                                if (m_sProfile == 0)
                                {
                                    CardFunction.m_5480.set_s_profile(cardn, (ushort)(m_index - 1), 0, 0);
                                }
                                else
                                {
                                    CardFunction.m_5480.set_s_profile(cardn, (ushort)(m_index - 1), 0, m_SCoefficient[m_index - 1]);
                                }

                                res = CardFunction.m_5480.pmove(cardn, (ushort)(m_index - 1), (int)m_sTargetPos[m_index - 1] * m_searchHomeDir[m_index - 1], (ushort)m_posType);
                            }

                            // This model keeps the configured start and stop velocities for
                            // fixed-length moves, unlike its velocity branch.
                            if (m_cardType == "DMC1C80")
                            {
                                CardFunction.m_1C80.set_profile(cardn, (ushort)(m_index - 1), m_startVel[m_index - 1], m_runVel[m_index - 1], m_accSpeed[m_index - 1], m_decSpeed[m_index - 1], m_stopVel[m_index - 1]);

                                if (m_sProfile == 0)
                                {
                                    CardFunction.m_1C80.set_s_profile(cardn, (ushort)(m_index - 1), 0, 0);
                                }
                                else
                                {
                                    CardFunction.m_1C80.set_s_profile(cardn, (ushort)(m_index - 1), 0, m_SCoefficient[m_index - 1]);
                                }
                                CardFunction.m_1C80.pmove(cardn, (ushort)(m_index - 1), (int)m_sTargetPos[m_index - 1] * m_searchHomeDir[m_index - 1], (ushort)m_posType);
                            }
                        }
                    }
                    break;
            }
        }

        /// <summary>
        /// 写入表格
        /// </summary>
        /// <param name="index">索引</param>
        /// <param name="title">名称</param>
        /// <param name="value">内容</param>
        /// <param name="group">组</param>
        private void writeTable(int index, string title, string value, string group)
        {
            // content is a scratch variable that carries each text into and out of the by-ref
            // language lookup.
            string content = "";
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string type = row["配置类型"].ToString();
                    string name = row["配置名称"].ToString();
                    content = name;
                    // The stored 配置项 is turned into display text by GetGridContext, because the
                    // title it is compared with comes from the grid's first column, which shows
                    // display text.
                    GlobalVariables.g_LangManager.GetGridContext(content, ref content);
                    name = content;
                    string item = row["配置项"].ToString();
                    content = item;
                    GlobalVariables.g_LangManager.GetGridContext(content, ref content);
                    item = content;
                    string xvalue = row["配置值"].ToString();
                    content = xvalue;
                    GlobalVariables.g_LangManager.GetGridContext(content, ref content);
                    xvalue = content;
                    string strContent = row["内容"].ToString();
                    string num = row["轴数"].ToString();
                    // int.Parse runs for every row, so a non-numeric 轴数 anywhere throws. Inside
                    // the handlers' try blocks this ends in the catch path.
                    int num_value = int.Parse(num);
                    // A row matches when its group equals the caller's code, its axis number
                    // equals the grid column index, and its display item equals the row title. For
                    // example, column 2 of the single-axis left grid updates the group "5" row for
                    // axis 2. Every matching row is written; rows of other groups and axes are
                    // left alone.
                    if (type == group && num_value == index && title == item)
                    {
                        // Checkbox cells report "True" or "False". These are stored as "1" and
                        // "0", the form TestStartSingle checks for 运动轴选择.
                        if (value == "False")
                        {
                            value = "0";
                        }
                        if (value == "True")
                        {
                            value = "1";
                        }
                        content = value;
                        // The value passes through GetGridStrName, the same lookup
                        // multiDataGridRight uses to get names it can compare with stored names.
                        // The table therefore keeps that form rather than the raw grid text.
                        GlobalVariables.g_LangManager.GetGridStrName(content, ref content);
                        value = content;
                        // Only the in-memory row changes. Nothing in this method writes the table
                        // to storage.
                        row["配置值"] = value;
                    }
                }
            }
        }

        /// <summary>
        /// 运动轴选择和运动参数设置数据表格
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void singleDataGridLeft_CellValueChanged(object sender, DataGridViewCellEventArgs e)
        {
            int m_totalAxisNum = 2;
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string type = row["配置类型"].ToString();
                    if (type == "0")
                    {
                        string num = row["轴数"].ToString();
                        m_totalAxisNum = int.Parse(num);
                        if (m_totalAxisNum < 2)
                        {
                            m_totalAxisNum = 2;
                        }
                    }
                }
            }

            try
            {
                // A null cell value throws on ToString, and the catch below handles that.
                string Value = singleDataGridLeft.Rows[e.RowIndex].Cells[e.ColumnIndex].Value.ToString();
                string title = singleDataGridLeft.Rows[e.RowIndex].Cells[0].Value.ToString();
                Type m_cellType = singleDataGridLeft.Rows[e.RowIndex].Cells[e.ColumnIndex].GetType();
                if (m_cellType == typeof(DataGridViewTextBoxCell))
                {
                    Convert.ToDouble(Value);
                }
                // Group "5" is the single-axis settings group that TestStartSingle reads.
                string type = "5";
                // The column index serves as the axis number, because column 0 holds the row title
                // and column n holds axis n.
                writeTable(e.ColumnIndex, title, Value, type);
            }
            catch
            {
                // The cell is reset to 0 and the edit is cancelled. Setting Value raises
                // CellValueChanged again with "0", which passes the number check and is written
                // through writeTable.
                singleDataGridLeft.Rows[e.RowIndex].Cells[e.ColumnIndex].Value = 0;
                singleDataGridLeft.CancelEdit();

                // Both the message and its caption go through the prompt language lookup before
                // the box is shown.
                string strContext = "参数输入错误";
                string strMsgbox = "提示";
                GlobalVariables.g_LangManager.GetPromptContext(strContext, ref strContext);
                GlobalVariables.g_LangManager.GetPromptContext(strMsgbox, ref strMsgbox);

                MessageBox.Show(strContext, strMsgbox);
            }
        }

        /// <summary>
        /// 运动方式选择、位置坐标类型、速度曲线类型表格
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void singleDataGridRight_CellValueChanged(object sender, DataGridViewCellEventArgs e)
        {
            int m_totalAxisNum = 2;
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string type = row["配置类型"].ToString();
                    if (type == "0")
                    {
                        string num = row["轴数"].ToString();
                        m_totalAxisNum = int.Parse(num);
                        if (m_totalAxisNum < 2)
                        {
                            m_totalAxisNum = 2;
                        }
                    }
                }
            }

            // This handler has no try block. A null cell value or a failure inside writeTable
            // throws out of the handler.
            string Value = singleDataGridRight.Rows[e.RowIndex].Cells[e.ColumnIndex].Value.ToString();
            string title = singleDataGridRight.Rows[e.RowIndex].Cells[0].Value.ToString();
            // Group "6" holds the move mode, coordinate type and profile type that TestStartSingle
            // reads once for all axes.
            string group = "6";
            writeTable(e.ColumnIndex, title, Value, group);
        }

        /// <summary>
        /// 运动轴选择和运动参数设置数据表格
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void multiDataGridLeft_CellValueChanged(object sender, DataGridViewCellEventArgs e)
        {
            int m_totalAxisNum = 2;
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string type = row["配置类型"].ToString();
                    if (type == "0")
                    {
                        string num = row["轴数"].ToString();
                        m_totalAxisNum = int.Parse(num);
                        if (m_totalAxisNum < 2)
                        {
                            m_totalAxisNum = 2;
                        }
                    }
                }
            }

            // Same checks as the single-axis left grid. The only difference is that writes go to
            // group "7".
            try
            {
                string Value = multiDataGridLeft.Rows[e.RowIndex].Cells[e.ColumnIndex].Value.ToString();
                string title = multiDataGridLeft.Rows[e.RowIndex].Cells[0].Value.ToString();
                Type m_cellType = multiDataGridLeft.Rows[e.RowIndex].Cells[e.ColumnIndex].GetType();
                if (m_cellType == typeof(DataGridViewTextBoxCell))
                {
                    Convert.ToDouble(Value);
                }

                // Group "7" rows are written here but are not read by TestStartSingle.
                string type = "7";
                writeTable(e.ColumnIndex, title, Value, type);
            }
            catch
            {
                multiDataGridLeft.Rows[e.RowIndex].Cells[e.ColumnIndex].Value = 0;
                multiDataGridLeft.CancelEdit();

                string strContext = "参数输入错误";
                string strMsgbox = "提示";
                GlobalVariables.g_LangManager.GetPromptContext(strContext, ref strContext);
                GlobalVariables.g_LangManager.GetPromptContext(strMsgbox, ref strMsgbox);

                MessageBox.Show(strContext, strMsgbox);
            }
        }

        /// <summary>
        /// 运动轴选择和运动参数设置数据表格(右侧)
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void multiDataGridRight_CellValueChanged(object sender, DataGridViewCellEventArgs e)
        {
            int m_totalAxisNum = 2;
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string type = row["配置类型"].ToString();
                    if (type == "0")
                    {
                        string num = row["轴数"].ToString();
                        m_totalAxisNum = int.Parse(num);
                        if (m_totalAxisNum < 2)
                        {
                            m_totalAxisNum = 2;
                        }
                    }
                }
            }
            try
            {
                // Both the edited value and the title are looked up with GetGridStrName, so the
                // move-mode test below compares names, not display text.
                string Value = multiDataGridRight.Rows[e.RowIndex].Cells[e.ColumnIndex].Value.ToString();
                Type m_cellType = multiDataGridRight.Rows[e.RowIndex].Cells[e.ColumnIndex].GetType();
                if (m_cellType == typeof(DataGridViewTextBoxCell))
                {
                    Convert.ToDouble(Value);
                }


                string title = multiDataGridRight.Rows[e.RowIndex].Cells[0].Value.ToString();
                string title_string = "";
                string title_name = "";
                string value_name = "";

                title_string = Value;
                GlobalVariables.g_LangManager.GetGridStrName(title_string, ref title_string);
                value_name = title_string;

                title_string = title;
                GlobalVariables.g_LangManager.GetGridStrName(title_string, ref title_string);
                title_name = title_string;

                // m_strFob is rebuilt only when the move mode changes.
                if (title_name == "运动方式选择")
                {
                    m_strFob.Clear();
                    // This test compares the raw grid text, while the two tests after it use
                    // value_name. For 直线插补运动, the later tests also match, so 圆弧半径 and 插补圈数 can
                    // appear twice in the list.
                    if (Value == "直线插补运动")
                    {
                        m_strFob.Add("圆弧方向选择");
                        m_strFob.Add("圆弧半径");
                        m_strFob.Add("插补圈数");
                    }
                    // 圆弧半径 is added for every mode except the two radius-based arc modes. For
                    // example, 平面圆弧(半径+终点) adds only 插补圈数, and 三点式圆弧/螺旋线 adds only 圆弧半径.
                    if (value_name != "平面圆弧(半径+终点)" && value_name != "半径终点式圆弧/螺旋线")
                    {
                        m_strFob.Add("圆弧半径");
                    }
                    if (value_name != "圆心终点式圆弧/螺旋线" && value_name != "半径终点式圆弧/螺旋线" && value_name != "三点式圆弧/螺旋线")
                    {
                        m_strFob.Add("插补圈数");
                    }
                }

                // Group "8" rows get the value through the same matching rules as the other grids.
                string type = "8";
                writeTable(e.ColumnIndex, title, Value, type);

                // Only the move mode decides the rows (m_strFob), so only its change rebuilds the
                // grid: after the table write, and after the grid's own commit or focus change has
                // returned, since the rebuild clears the columns that grid is still using. The
                // current cell is released first: under Mono a key (Down in the open list) commits
                // by moving into the next cell's edit, which clearing the columns would leave out of range.
                if (title_name == "运动方式选择")
                {
                    BeginInvoke(new MethodInvoker(delegate
                    {
                        multiDataGridRight.CurrentCell = null;
                        creatMultiDataRight(multiDataGridRight);
                        GlobalVariables.openGrid(multiDataGridRight);
                    }));
                }
            }
            catch
            {
                // Unlike the other numeric grids, a bad entry here is reset and cancelled without
                // a message box.
                multiDataGridRight.Rows[e.RowIndex].Cells[e.ColumnIndex].Value = 0;
                multiDataGridRight.CancelEdit();
            }

        }

        /// <summary>
        /// 界面切换
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void testControl_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Only the tab whose text is 单轴运动 triggers a rebuild of singleDataGridLeft. Switching
            // to any other tab does nothing in this handler.
            if (testControl.SelectedTab.Text == "单轴运动")
            {
                creatSingleDataLeft(singleDataGridLeft);
                GlobalVariables.openGrid(singleDataGridLeft);
            }
        }

        #endregion

    }
}
