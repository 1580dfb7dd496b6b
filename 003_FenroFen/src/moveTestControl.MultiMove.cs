/*
 * Reads the configuration rows in m_table and starts one multi-axis interpolated move on the
 * motion card. The move can be a line, a planar or spatial arc, a helix, or a unit-based
 * arc/helix. The single method works in stages. A first pass over the table finds which axes are
 * selected. A second pass collects end and center positions per axis plus the shared speed,
 * profile and mode settings. Guard checks then compare the selected-axis count with the chosen
 * mode and show a language-managed prompt when it doesn't fit. Finally a switch on the mode
 * compacts the selected axes into argument arrays and, depending on the m_cardType string, calls
 * CardFunction.m_LTDMC, m_2410C or m_5480, writing some result codes to OutputForm.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using System.Text.RegularExpressions;//正则表达式

namespace FenroFen
{
    public partial class moveTestControl : UserControl
    {
        /// <summary>
        /// Parsing and validation both finish before any card call. The connection check on
        /// m_cardNo runs only after validation, so axis-count prompts still appear when no card is
        /// connected, while the unconnected case itself returns without a message. Any parse
        /// exception from a table row ends the method before the card is touched.
        /// </summary>
        private void TestStartMulti()
        {
            // Shared counters across the passes. i is 1-based in the two table passes and 0-based
            // in the switch cases; k counts the axes collected for the line move and j counts the
            // axes collected for arc and helix moves.
            int i = 0;
            int j = 0;
            int k = 0;
            // Start at 1 and are replaced by matching rows. They reach the card only through the
            // DMC2410C and DMC5480 profile calls, which take them where the other cards take
            // dbAcctime.
            double dblAccVector = 1;
            double dblDecVector = 1;

            // Counts matching rows whose value is "1", not distinct axes, so two such rows for the
            // same axis count twice. A later "0" row clears the flag in Axes but does not lower
            // the count. Axes holds one 0/1 flag per zero-based axis number and has 32 slots.
            // NumChecked drives every axis-count check below and is passed as the axis count in
            // modes 8 to 10.
            int NumChecked = 0;//选中的轴数
            //用于判断是哪几个轴选中
            int[] Axes = new int[32];//最大支持32个轴

            //获取轴数
            for (i = 1; i <= m_totalAxisNum; ++i)
            {
                // An empty table skips the scan entirely. Every flag then stays 0 and NumChecked
                // stays 0, which ends in the no-axis prompt further down.
                if (0 < m_table.Rows.Count)
                {
                    // Every row is scanned again for each axis, so the work is axes times rows.
                    // Only rows whose axis-number column equals the current i can set a flag.
                    foreach (DataRow row in m_table.Rows)
                    {
                        string type = row["配置类型"].ToString();
                        // In this pass the axis-select entry is matched against column 配置项. The
                        // second pass reads the group name from 配置名称 and the item from 配置项.
                        string name = row["配置项"].ToString();
                        string GroupIndex = row["轴数"].ToString();
                        string content = row["配置值"].ToString();

                        // int.Parse runs on every row, including rows of other types. Any row
                        // whose axis-number cell is not an integer throws FormatException here.
                        int Number = int.Parse(GroupIndex);
                        // A row selects axis i only when its type is "7", its item is the
                        // axis-select entry and its axis number equals i. Table axis numbers are
                        // 1-based and Axes is 0-based, so table axis 1 sets Axes[0].
                        if (type == "7" && name == "运动轴选择" && Number == i)
                        {
                            if (content == "1")
                            {
                                NumChecked += 1;
                                Axes[i - 1] = 1;
                            }

                            // Values other than "1" and "0" leave the flag as it was.
                            if (content == "0")
                            {
                                Axes[i - 1] = 0;
                            }
                        }

                    }

                }
            }

            // Per-axis position buffers indexed by zero-based axis. EndPos1/CenterPos1 keep the
            // parsed doubles, and EndPos/CenterPos keep truncated copies for the integer card
            // calls. Axes without a matching row keep 0.
            long[] EndPos = new long[m_totalAxisNum];
            long[] CenterPos = new long[m_totalAxisNum];
            double[] EndPos1 = new double[m_totalAxisNum];
            double[] CenterPos1 = new double[m_totalAxisNum];

            // 0 for relative and 1 for absolute coordinates. It is passed as the last argument of
            // every move call below.
            ushort usPrfmode = 0;
            // Selects the switch case. It stays 0, the line move, when no mode row holds one of
            // the exact texts listed below.
            int iMotionMode = 0;
            // 0 for clockwise and 1 for counterclockwise. The three-point calls on the LTDMC path
            // do not take it.
            int iPosArc = 0;
            // Small-circle speed limit flag. It reaches the card only through set_arc_limit for
            // DMC5801 and DMC5401.
            ushort usLimit = 0;
            // Turn count, default 10. It is used by the helix in mode 2 and by the unit arc/helix
            // calls in modes 8 to 10.
            int iSpecial = 10;//插补圈数
            // iRadius is the truncated int form used by mode 4, and dbRadius is the double form
            // used by mode 9.
            int iRadius = 1000;//圆弧半径
            double dbRadius = 1000D;
            // Interpolation speed, in pulses per second per its row label, stored as a double.
            double lngVel = 1000.0;
            double dbSstart = 0;
            double dbSstop = 0;
            // Used as both the acceleration and the deceleration time in every LTDMC profile call.
            double dbAcctime = 0.001;
            // S-segment value, fed to the S-profile and multicoor profile calls.
            double dbSpara = 0;
            // Coordinate system number, used as the second argument of every card call.
            ushort usCrdNo = 0;//坐标系号

            // 0 for a trapezoidal and 1 for an S-shaped speed curve.
            ushort usaccvector = 0;

            // Only the type "7" end and center rows depend on i. The type "8" settings are global
            // and are reassigned on every axis iteration, so when duplicate rows exist the last
            // matching row in table order wins.
            for (i = 1; i <= m_totalAxisNum; i++)
            {
                if (0 < m_table.Rows.Count)
                {
                    foreach (DataRow row in m_table.Rows)
                    {
                        string type = row["配置类型"].ToString();
                        string name = row["配置名称"].ToString();
                        string tttt = row["配置项"].ToString();
                        string content = row["配置值"].ToString();
                        string description = row["内容"].ToString();
                        string GroupIndex = row["轴数"].ToString();

                        // Same per-row int.Parse as the first pass, so a non-integer axis number
                        // throws here too.
                        int Number = int.Parse(GroupIndex);

                        // The end-point row for axis i stores both forms. For example, "1234.7"
                        // gives EndPos1 1234.7 and EndPos 1234. The long cast truncates toward
                        // zero, so "-2.9" becomes -2. double.Parse follows the current culture's
                        // number format.
                        if (type == "7" && name == "终点和圆心设置" && tttt == "插补终点")
                        {
                            if (Number == i)
                            {
                                EndPos1[i - 1] = double.Parse(content);
                                EndPos[i - 1] = (long)EndPos1[i - 1];
                            }
                        }

                        // The center-position row works the same way. For example, "500.9" gives
                        // CenterPos1 500.9 and CenterPos 500.
                        if (type == "7" && name == "终点和圆心设置" && tttt == "圆心位置")
                        {
                            if (Number == i)
                            {
                                CenterPos1[i - 1] = double.Parse(content);
                                CenterPos[i - 1] = (long)CenterPos1[i - 1];
                            }
                        }

                        // The mode text must match exactly. The codes are: 0 line, 1 arc, 2 helix,
                        // 3 planar arc by center and end, 4 planar arc by radius and end, 5 planar
                        // three-point arc, 6 spatial arc by center and end, 7 spatial three-point
                        // arc, and 8 to 10 the center, radius and three-point arc/helix forms.
                        // Unlisted text keeps the previous value.
                        if (type == "8" && tttt == "运动方式选择")
                        {
                            if (content == "直线插补运动")
                            {
                                iMotionMode = 0;
                            }

                            if (content == "圆弧插补运动")
                            {

                                iMotionMode = 1;
                            }

                            if (content == "螺旋插补运动")
                            {

                                iMotionMode = 2;
                            }
                            //平面圆弧(圆心 + 终点) 
                            if (content == "平面圆弧(圆心+终点)")
                            {

                                iMotionMode = 3;
                            }
                            //平面圆弧(半径 + 终点) 
                            if (content == "平面圆弧(半径+终点)")
                            {

                                iMotionMode = 4;
                            }
                            //平面圆弧(三点)
                            if (content == "平面圆弧(三点)")
                            {

                                iMotionMode = 5;
                            }
                            //空间圆弧(圆心 + 终点) 
                            if (content == "空间圆弧(圆心+终点)")
                            {

                                iMotionMode = 6;
                            }
                            //空间圆弧(三点)
                            if (content == "空间圆弧(三点)")
                            {

                                iMotionMode = 7;
                            }
                            //圆心终点式圆弧 / 螺旋线
                            if (content == "圆心终点式圆弧/螺旋线")
                            {

                                iMotionMode = 8;
                            }
                            //半径终点式圆弧 / 螺旋线
                            if (content == "半径终点式圆弧/螺旋线")
                            {

                                iMotionMode = 9;
                            }
                            //三点式圆弧 / 螺旋线
                            if (content == "三点式圆弧/螺旋线")
                            {

                                iMotionMode = 10;
                            }
                        }

                        // Coordinate type row. Text other than the two listed options leaves
                        // usPrfmode unchanged.
                        if (type == "8" && tttt == "位置坐标类型")
                        {
                            if (content == "相对坐标")
                            {
                                usPrfmode = 0;
                            }

                            if (content == "绝对坐标")
                            {

                                usPrfmode = 1;
                            }

                        }

                        // Speed curve row. It sets usaccvector, which is passed to
                        // set_move_vector_curve in modes 0 to 7 and as the S-profile mode in modes
                        // 8 to 10.
                        if (type == "8" && tttt == "速度曲线类型")
                        {
                            if (content == "梯形")
                            {
                                usaccvector = 0;
                            }

                            if (content == "S型")
                            {

                                usaccvector = 1;
                            }

                        }

                        // Arc direction row. Any other text leaves the default of 0 (clockwise).
                        if (type == "8" && tttt == "圆弧方向选择")
                        {
                            if (content == "顺时针")
                            {
                                iPosArc = 0;
                            }

                            if (content == "逆时针")
                            {
                                iPosArc = 1;
                            }
                        }

                        // Small-circle limit row. It turns usLimit on or off for the later
                        // set_arc_limit call.
                        if (type == "8" && tttt == "小圆限速")
                        {
                            if (content == "启用")
                            {
                                usLimit = 1;
                            }

                            if (content == "不启用")
                            {

                                usLimit = 0;
                            }

                        }

                        // int.Parse, so a fractional turn count such as "2.5" throws
                        // FormatException.
                        if (type == "8" && tttt == "插补圈数")
                        {
                            iSpecial = int.Parse(content);

                        }

                        // Both radius forms come from one row. For example, "1500.8" gives
                        // dbRadius 1500.8 and iRadius 1500.
                        if (type == "8" && tttt == "圆弧半径")
                        {
                            dbRadius = double.Parse(content);
                            iRadius = (int)dbRadius;

                        }

                        if (type == "8" && tttt == "插补速度(p/s)")
                        {
                            lngVel = double.Parse(content);
                        }

                        // Start and stop speeds reach the card only on the profile paths that take
                        // them. Several other paths pass 0 in their place.
                        if (type == "8" && tttt == "起始速度(p/s)")
                        {
                            dbSstart = double.Parse(content);
                        }

                        if (type == "8" && tttt == "终止速度(p/s)")
                        {
                            dbSstop = double.Parse(content);
                        }
                        // Both the combined time row and the acceleration-time row write
                        // dbAcctime. Whichever comes later in the table is used.
                        if (type == "8" && tttt == "加减速时间(s)")
                        {
                            dbAcctime = double.Parse(content);
                        }
                        if (type == "8" && tttt == "坐标系号")
                        {
                            // ushort.Parse, so text outside 0 to 65535 throws OverflowException.
                            usCrdNo = ushort.Parse(content);

                        }

                        if (type == "8" && tttt == "加速时间(s)")
                        {
                            dbAcctime = double.Parse(content);
                        }

                        // Both the deceleration-time row and the deceleration row write
                        // dblDecVector, and the later row in the table wins.
                        if (type == "8" && tttt == "减速时间(s)")
                        {
                            dblDecVector = double.Parse(content);
                        }

                        if (type == "8" && tttt == "加速度")
                        {
                            // Parsed as ushort and widened to double. Only whole numbers from 0 to
                            // 65535 are accepted; "2.5" throws FormatException.
                            dblAccVector = ushort.Parse(content);
                        }

                        if (type == "8" && tttt == "减速度")
                        {
                            dblDecVector = ushort.Parse(content);
                        }

                        // Both S-segment rows write dbSpara, and the later row wins.
                        if (type == "8" && tttt == "S段参数")
                        {
                            dbSpara = double.Parse(content);
                        }

                        if (type == "8" && tttt == "S段时间(s)")
                        {
                            dbSpara = double.Parse(content);
                        }
                    }


                }
            }




            // With no selected axis, nothing is sent to the card.
            if (0 == NumChecked)
            {
                // The prompt text and title start as lookup keys. Each is passed by ref to
                // GetPromptContext, and whatever the method leaves in the variable is what
                // MessageBox shows.
                string strPrompt = "没有选择运动轴";
                String PromptTittle = "提示";
                GlobalVariables.g_LangManager.GetPromptContext(strPrompt, ref strPrompt);
                GlobalVariables.g_LangManager.GetPromptContext(PromptTittle, ref PromptTittle);
                MessageBox.Show(strPrompt, PromptTittle);

                return;
            }

            // A line move needs at least two axes; with one axis it is rejected here.
            if (0 == iMotionMode && NumChecked < 2)
            {
                string strPrompt = "该模式至少要选择两个运动轴";
                String PromptTittle = "提示";
                GlobalVariables.g_LangManager.GetPromptContext(strPrompt, ref strPrompt);
                GlobalVariables.g_LangManager.GetPromptContext(PromptTittle, ref PromptTittle);
                MessageBox.Show(strPrompt, PromptTittle);
                return;
            }


            // Modes 1, 3, 4 and 5 need exactly two axes. Their cases fill the two-element
            // ArcAxislist, iArcEndPos and iArcCenterPos arrays and depend on this count.
            if ((1 == iMotionMode || 3 == iMotionMode || 4 == iMotionMode || 5 == iMotionMode) && (2 != NumChecked))
            {
                string strPrompt = "该模式需要选择两个运动轴";
                String PromptTittle = "提示";
                GlobalVariables.g_LangManager.GetPromptContext(strPrompt, ref strPrompt);
                GlobalVariables.g_LangManager.GetPromptContext(PromptTittle, ref PromptTittle);
                MessageBox.Show(strPrompt, PromptTittle);
                return;
            }
            // Modes 2, 6 and 7 need exactly three axes. Their card calls pass a fixed axis count
            // of 3.
            if ((2 == iMotionMode || 6 == iMotionMode || 7 == iMotionMode) && (3 != NumChecked))
            {
                string strPrompt = "该模式需要选择三个运动轴";
                String PromptTittle = "提示";
                GlobalVariables.g_LangManager.GetPromptContext(strPrompt, ref strPrompt);
                GlobalVariables.g_LangManager.GetPromptContext(PromptTittle, ref PromptTittle);
                MessageBox.Show(strPrompt, PromptTittle);
                return;
            }

            // Modes 8 to 10 accept two or three axes. On DMC5801 any nonzero count passes. For
            // example, four axes on a DMC5400 card are rejected, while on DMC5801 the move
            // proceeds with NumChecked equal to 4.
            if ((8 == iMotionMode || 9 == iMotionMode || 10 == iMotionMode)  && (NumChecked < 2 || NumChecked > 3 ))
            {
                //DMC5801卡支持多轴空间螺旋，特殊处理
                if (m_cardType != "DMC5801" )
                {
                    string strPrompt = "该模式需要选择2-3个运动轴";
                    String PromptTittle = "提示";
                    GlobalVariables.g_LangManager.GetPromptContext(strPrompt, ref strPrompt);
                    GlobalVariables.g_LangManager.GetPromptContext(PromptTittle, ref PromptTittle);
                    MessageBox.Show(strPrompt, PromptTittle);
                    return;
                }

            }
            // An unconnected card ends the method silently after all the checks above.
            if (-1 == m_cardNo)//卡号就是-1 未连接
            {
                return;
            }

            // The narrowing cast is reached only after -1 has been excluded by the check above.
            ushort crd = (ushort)m_cardNo; //卡号
            // Scratch argument arrays. Each case packs the selected axes into the front entries in
            // ascending axis order. The Arc arrays have exactly two slots; the others are sized to
            // the axis count.
            ushort[] Axislist = new ushort[m_totalAxisNum];
            int[] iEndPos = new int[m_totalAxisNum];
            ushort[] ArcAxislist = new ushort[2];
            int[] iArcEndPos = new int[2];
            int[] iArcCenterPos = new int[2];
            ushort[] SpaceAxislist = new ushort[m_totalAxisNum];
            int[] iSpaceEndPos = new int[m_totalAxisNum];
            int[] iSpaceCenterPos = new int[m_totalAxisNum];
            ushort[] HelixAxislist = new ushort[m_totalAxisNum];
            int[] iHelixEndPos = new int[m_totalAxisNum];
            int[] iHelixCenterPos = new int[m_totalAxisNum];
            double[] dbEndPos = new double[m_totalAxisNum];
            double[] dbCenterPos = new double[m_totalAxisNum];
            int iRetval = 0;
            int iRetval1 = 0;

            // For DMC5801 and DMC5401 the small-circle limit is applied to the coordinate system
            // before any mode runs, with the last two arguments fixed at 0.
            if (m_cardType == "DMC5801" || m_cardType == "DMC5401")
            {
                iRetval = CardFunction.m_LTDMC.set_arc_limit(crd, usCrdNo, usLimit, 0, 0);
            }

            // Each case compacts the selected axes, then sends card-specific calls. A card type
            // not named inside a case gets no command for that mode.
            switch (iMotionMode)
            {

                case 0:   //直线插补
                {
                    // For example, with Axes starting 1, 0, 1, the loop gives Axislist {0, 2},
                    // iEndPos {EndPos[0], EndPos[2]} and k 2.
                    k = 0;
                    for (i = 0; i < m_totalAxisNum; i++)
                    {
                        if (Axes[i] == 1)
                        {
                            Axislist[k] = (ushort)i;
                            iEndPos[k] = (int)EndPos[i];
                            // dbEndPos takes the truncated EndPos value, so line_unit receives
                            // whole numbers. Modes 8 to 10 take EndPos1 instead.
                            dbEndPos[k] = EndPos[i];
                            k = k + 1;
                        }
                    }

                    // Six cards first get the curve type from usaccvector (with the constant 4)
                    // and an S profile with mode 0 and dbSpara. These calls come before the speed
                    // profile and the move.
                    if (m_cardType == "DMC5801" || m_cardType == "DMC5401" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00")
                    {
                        iRetval = CardFunction.m_LTDMC.set_move_vector_curve(crd, usCrdNo, (ushort)usaccvector, 4);
                        iRetval = LTDMC.dmc_set_vector_s_profile(crd, usCrdNo, 0, dbSpara);
                    }
                    //新卡添加直线插补
                    if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" ||
                        m_cardType == "DMC5C00" || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                    {

                        // Within the twelve supported cards, the same six use
                        // set_vector_profile_unit, which takes no S value. The rest use
                        // set_vector_profile_multicoor with dbSpara. Both receive the start speed,
                        // lngVel, dbAcctime twice and the stop speed.
                        if (m_cardType == "DMC5801" || m_cardType == "DMC5401" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00")
                        {
                            iRetval = CardFunction.m_LTDMC.set_vector_profile_unit(crd, usCrdNo, dbSstart, lngVel, dbAcctime, dbAcctime, dbSstop);
                            OutputForm.WriteResult("set_vector_profile_unit", (short)iRetval);
                        }
                        else
                        {
                            iRetval = CardFunction.m_LTDMC.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, dbSstart, lngVel, dbAcctime, dbAcctime, dbSstop);
                            OutputForm.WriteResult("set_vector_profile_multicoor" + usCrdNo.ToString(), (short)iRetval);

                        }

                        // DMC5600, DMC5400, DMC5800 and DMC5C00 take double end positions through
                        // line_unit. The other supported cards take int positions through
                        // line_multicoor. In both calls k is the axis count.
                        if (m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00")
                        {
                            iRetval = CardFunction.m_LTDMC.line_unit(crd, usCrdNo, (ushort)k, Axislist, dbEndPos, (ushort)usPrfmode);
                            OutputForm.WriteResult("line_multicoor" + usCrdNo.ToString(), (short)iRetval);
                        }
                        else
                        {
                            iRetval = CardFunction.m_LTDMC.line_multicoor(crd, usCrdNo, (ushort)k, Axislist, iEndPos, (ushort)usPrfmode);
                            OutputForm.WriteResult("line_multicoor" + usCrdNo.ToString(), (short)iRetval);
                        }


                    }
                    // DMC2410C uses start and stop speeds of 0 and the acceleration and
                    // deceleration values in place of dbAcctime, then starts the line through its
                    // own object.
                    if (m_cardType == "DMC2410C")
                    {
                        CardFunction.m_2410C.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, 0, lngVel, dblAccVector, dblDecVector, 0);
                        CardFunction.m_2410C.line_multicoor(crd, usCrdNo, (ushort)k, Axislist, iEndPos, (ushort)usPrfmode);

                    }
                    // DMC5480 follows the same profile-then-line order through m_5480.
                    if (m_cardType == "DMC5480")
                    {
                        CardFunction.m_5480.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, 0, lngVel, dblAccVector, dblDecVector, 0);
                        CardFunction.m_5480.line_multicoor(crd, usCrdNo, (ushort)k, Axislist, iEndPos, (ushort)usPrfmode);
                    }
                    break;
                }


                case 1: //圆心+终点 插补
                    {
                        // Collects the two selected axes, lower axis number first. For example,
                        // with table axes 2 and 4 selected, ArcAxislist is {1, 3}.
                        j = 0;
                        for (i = 0; i < m_totalAxisNum; i++)
                        {
                            if (Axes[i] == 1)
                            {
                                ArcAxislist[j] = (ushort)i;
                                iArcEndPos[j] = (int)EndPos[i];//终点
                                iArcCenterPos[j] = (int)CenterPos[i];//中心

                                j = j + 1;
                            }
                        }
                        // DMC5801 and DMC5401 first bind the collected axes to coordinate system
                        // usCrdNo with set_crd, then set the curve type and S profile. All of this
                        // precedes the profile and the arc.
                        if (m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {
                            iRetval = CardFunction.m_LTDMC.set_crd(crd, usCrdNo, (ushort)j, ArcAxislist);
                            iRetval = CardFunction.m_LTDMC.set_move_vector_curve(crd, usCrdNo, (ushort)usaccvector, 4);
                            iRetval = LTDMC.dmc_set_vector_s_profile(crd, usCrdNo, 0, dbSpara);
                        }
                        //新卡支持
                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" ||
                            m_cardType == "DMC5C00" || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {

                            // Only DMC5801 and DMC5401 pass the configured start and stop speeds.
                            // The other supported cards pass 0 for both.
                            if (m_cardType == "DMC5801" || m_cardType == "DMC5401")
                            {
                                iRetval = CardFunction.m_LTDMC.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, dbSstart, lngVel, dbAcctime, dbAcctime, dbSstop);
                            }
                            else
                            {
                                iRetval = CardFunction.m_LTDMC.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, 0, lngVel, dbAcctime, dbAcctime, 0);
                            }

                            // Center-and-end arc over the two axes, with direction iPosArc and
                            // coordinate type usPrfmode.
                            CardFunction.m_LTDMC.arc_move_multicoor(crd, usCrdNo, ArcAxislist, iArcEndPos, iArcCenterPos, (ushort)iPosArc, (ushort)usPrfmode);
                        }
                        // DMC2410C and DMC5480 each set their own profile and then run the same
                        // center-and-end arc.
                        if (m_cardType == "DMC2410C")
                        {
                            CardFunction.m_2410C.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, 0, lngVel, dblAccVector, dblDecVector, 0);
                            CardFunction.m_2410C.arc_move_multicoor(crd, usCrdNo, ArcAxislist, iArcEndPos, iArcCenterPos, (ushort)iPosArc, (ushort)usPrfmode);
                        }
                        if (m_cardType == "DMC5480")
                        {
                            CardFunction.m_5480.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, 0, lngVel, dblAccVector, dblDecVector, 0);
                            CardFunction.m_5480.arc_move_multicoor(crd, usCrdNo, ArcAxislist, iArcEndPos, iArcCenterPos, (ushort)iPosArc, (ushort)usPrfmode);
                        }


                        break;
                    }


                // Helix mode. temp_cnt carries the turn count into helix_move_center.
                case 2: //螺旋线
                    {
                        int temp_cnt = iSpecial;  //圈数

                        j = 0;
                        for (i = 0; i < m_totalAxisNum; i++)
                        {
                            if (Axes[i] == 1)
                            {
                                HelixAxislist[j] = (ushort)i;
                                iHelixEndPos[j] = (int)EndPos[i];
                                iHelixCenterPos[j] = (int)CenterPos[i];

                                j = j + 1;
                            }
                        }
                        // Same coordinate setup as the arc case, here binding the three helix
                        // axes.
                        if (m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {
                            iRetval = CardFunction.m_LTDMC.set_crd(crd, usCrdNo, (ushort)j, HelixAxislist);
                            iRetval = CardFunction.m_LTDMC.set_move_vector_curve(crd, usCrdNo, (ushort)usaccvector, 4);
                            iRetval = LTDMC.dmc_set_vector_s_profile(crd, usCrdNo, 0, dbSpara);
                        }
                        //新卡支持
                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" ||
                            m_cardType == "DMC5C00" || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {

                            if (m_cardType == "DMC5801" || m_cardType == "DMC5401")
                            {
                                iRetval = CardFunction.m_LTDMC.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, dbSstart, lngVel, dbAcctime, dbAcctime, dbSstop);
                            }
                            else
                            {
                                iRetval = CardFunction.m_LTDMC.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, 0, lngVel, dbAcctime, dbAcctime, 0);
                            }

                            // The fixed count of 3 matches the exactly-three check. This case has
                            // no DMC2410C or DMC5480 branch, so those cards receive no command in
                            // this mode.
                            CardFunction.m_LTDMC.helix_move_center(crd, usCrdNo, 3, HelixAxislist, iHelixEndPos, iHelixCenterPos, (ushort)iPosArc, temp_cnt, (ushort)usPrfmode);
                        }

                        break;
                    }



                // Planar center-and-end arc. It uses the same call order as mode 1, and also
                // writes the profile result for DMC5801/DMC5401 and the arc result to OutputForm.
                case 3://平面圆弧(圆心+终点)
                    {
                        j = 0;
                        for (i = 0; i < m_totalAxisNum; i++)
                        {
                            if (Axes[i] == 1)
                            {
                                ArcAxislist[j] = (ushort)i;

                                iArcEndPos[j] = (int)EndPos[i];
                                iArcCenterPos[j] = (int)CenterPos[i];

                                j = j + 1;
                            }
                        }
                        if (m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {
                            iRetval = CardFunction.m_LTDMC.set_crd(crd, usCrdNo, (ushort)j, ArcAxislist);
                            iRetval = CardFunction.m_LTDMC.set_move_vector_curve(crd, usCrdNo, (ushort)usaccvector, 4);
                            iRetval = LTDMC.dmc_set_vector_s_profile(crd, usCrdNo, 0, dbSpara);
                        }
                        //新卡支持
                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" ||
                          m_cardType == "DMC5C00" || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {

                            if (m_cardType == "DMC5801" || m_cardType == "DMC5401")
                            {
                                iRetval = CardFunction.m_LTDMC.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, dbSstart, lngVel, dbAcctime, dbAcctime, dbSstop);
                                OutputForm.WriteResult("set_vector_profile_multicoor" + usCrdNo.ToString(), (short)iRetval);
                            }
                            else
                            {
                                iRetval = CardFunction.m_LTDMC.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, 0, lngVel, dbAcctime, dbAcctime, 0);
                            }
                            // The arc result is kept in iRetval1, separate from the profile result
                            // in iRetval, before it is logged.
                            iRetval1 = CardFunction.m_LTDMC.arc_move_multicoor(crd, usCrdNo, ArcAxislist, iArcEndPos, iArcCenterPos, (ushort)iPosArc, (ushort)usPrfmode);

                            OutputForm.WriteResult("arc_move_multicoor" + usCrdNo.ToString(), (short)iRetval1);
                        }
                        if (m_cardType == "DMC2410C")
                        {
                            CardFunction.m_2410C.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, 0, lngVel, dblAccVector, dblDecVector, 0);
                            CardFunction.m_2410C.arc_move_multicoor(crd, usCrdNo, ArcAxislist, iArcEndPos, iArcCenterPos, (ushort)iPosArc, (ushort)usPrfmode);
                        }
                        if (m_cardType == "DMC5480")
                        {
                            CardFunction.m_5480.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, 0, lngVel, dblAccVector, dblDecVector, 0);
                            CardFunction.m_5480.arc_move_multicoor(crd, usCrdNo, ArcAxislist, iArcEndPos, iArcCenterPos, (ushort)iPosArc, (ushort)usPrfmode);
                        }

                        break;
                    }

                // Planar radius-and-end arc. It uses the same setup sequence as mode 3.
                case 4://平面圆弧(半径+终点)
                    {
                        j = 0;
                        for (i = 0; i < m_totalAxisNum; i++)
                        {
                            if (Axes[i] == 1)
                            {
                                ArcAxislist[j] = (ushort)i;
                                iArcEndPos[j] = (int)EndPos[i];
                                iArcCenterPos[j] = (int)CenterPos[i];

                                j = j + 1;
                            }
                        }
                        if (m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {
                            iRetval = CardFunction.m_LTDMC.set_crd(crd, usCrdNo, (ushort)j, ArcAxislist);
                            iRetval = CardFunction.m_LTDMC.set_move_vector_curve(crd, usCrdNo, (ushort)usaccvector, 4);
                            iRetval = LTDMC.dmc_set_vector_s_profile(crd, usCrdNo, 0, dbSpara);
                        }
                        //新卡支持
                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" ||
                          m_cardType == "DMC5C00" || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {
                            if (m_cardType == "DMC5801" || m_cardType == "DMC5401")
                            {
                                iRetval = CardFunction.m_LTDMC.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, dbSstart, lngVel, dbAcctime, dbAcctime, dbSstop);
                            }
                            else
                            {
                                iRetval = CardFunction.m_LTDMC.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, 0, lngVel, dbAcctime, dbAcctime, 0);
                            }

                            // Radius form with an axis count of 2. It takes the truncated iRadius,
                            // so 1500.8 is sent as 1500.
                            iRetval1 = CardFunction.m_LTDMC.arc_move_radius(crd, usCrdNo, 2, ArcAxislist, iArcEndPos, iRadius, (ushort)iPosArc, (ushort)usPrfmode);
                            OutputForm.WriteResult("arc_move_radius" + usCrdNo.ToString(), (short)iRetval1);
                        }
                        break;
                    }

                // Planar three-point arc. It uses the same setup sequence as mode 3.
                case 5://平面圆弧(三点)
                    {
                        j = 0;
                        for (i = 0; i < m_totalAxisNum; i++)
                        {
                            if (Axes[i] == 1)
                            {
                                ArcAxislist[j] = (ushort)i;
                                iArcEndPos[j] = (int)EndPos[i];
                                iArcCenterPos[j] = (int)CenterPos[i];

                                j = j + 1;
                            }
                        }
                        if (m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {
                            iRetval = CardFunction.m_LTDMC.set_crd(crd, usCrdNo, (ushort)j, ArcAxislist);
                            iRetval = CardFunction.m_LTDMC.set_move_vector_curve(crd, usCrdNo, (ushort)usaccvector, 4);
                            iRetval = LTDMC.dmc_set_vector_s_profile(crd, usCrdNo, 0, dbSpara);
                        }
                        //新卡支持
                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" ||
                        m_cardType == "DMC5C00" || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {
                            if (m_cardType == "DMC5801" || m_cardType == "DMC5401")
                            {
                                iRetval = CardFunction.m_LTDMC.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, dbSstart, lngVel, dbAcctime, dbAcctime, dbSstop);
                            }
                            else
                            {
                                iRetval = CardFunction.m_LTDMC.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, 0, lngVel, dbAcctime, dbAcctime, 0);
                            }

                            // The values read from the center-position rows fill the second point
                            // array of the three-point call. No direction argument is passed.
                            iRetval1 = CardFunction.m_LTDMC.arc_move_3points(crd, usCrdNo, 2, ArcAxislist, iArcEndPos, iArcCenterPos, (ushort)usPrfmode);
                            OutputForm.WriteResult("arc_move_3points" + usCrdNo.ToString(), (short)iRetval1);
                        }
                        // On DMC2410C and DMC5480 this mode runs a center-and-end arc with
                        // direction iPosArc instead of a three-point call.
                        if (m_cardType == "DMC2410C")
                        {
                            CardFunction.m_2410C.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, 0, lngVel, dblAccVector, dblDecVector, 0);
                            CardFunction.m_2410C.arc_move_multicoor(crd, usCrdNo, ArcAxislist, iArcEndPos, iArcCenterPos, (ushort)iPosArc, (ushort)usPrfmode);
                        }
                        if (m_cardType == "DMC5480")
                        {
                            CardFunction.m_5480.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, 0, lngVel, dblAccVector, dblDecVector, 0);
                            CardFunction.m_5480.arc_move_multicoor(crd, usCrdNo, ArcAxislist, iArcEndPos, iArcCenterPos, (ushort)iPosArc, (ushort)usPrfmode);
                        }

                        break;
                    }

                // Spatial center-and-end arc. Only DMC5801 and DMC5401 receive commands in this
                // mode.
                case 6://空间圆弧(圆心+终点)

                    {
                        j = 0;
                        for (i = 0; i < m_totalAxisNum; i++)
                        {
                            if (Axes[i] == 1)
                            {
                                SpaceAxislist[j] = (ushort)i;
                                iSpaceEndPos[j] = (int)EndPos[i];
                                iSpaceCenterPos[j] = (int)CenterPos[i];

                                j = j + 1;
                            }
                        }
                        if (m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {
                            iRetval = CardFunction.m_LTDMC.set_crd(crd, usCrdNo, (ushort)j, SpaceAxislist);
                            iRetval = CardFunction.m_LTDMC.set_move_vector_curve(crd, usCrdNo, (ushort)usaccvector, 4);
                            iRetval = LTDMC.dmc_set_vector_s_profile(crd, usCrdNo, 0, dbSpara);
                        }
                        if (m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {
                            // iRetval1 holds the profile result first and is then overwritten by
                            // the arc result, which is the one logged.
                            iRetval1 = CardFunction.m_LTDMC.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, dbSstart, lngVel, dbAcctime, dbAcctime, dbSstop);
                            iRetval1 = CardFunction.m_LTDMC.arc_move_center(crd, usCrdNo, (ushort)3, SpaceAxislist, iSpaceEndPos, iSpaceCenterPos, (ushort)iPosArc, (ushort)usPrfmode);
                            OutputForm.WriteResult("arc_move_center" + usCrdNo.ToString(), (short)iRetval1);
                        }
                        break;
                    }

                // Spatial three-point arc. Only DMC5801 and DMC5401 are handled, with a fixed axis
                // count of 3.
                case 7://空间圆弧(三点)
                    {
                        j = 0;
                        for (i = 0; i < m_totalAxisNum; i++)
                        {
                            if (Axes[i] == 1)
                            {
                                SpaceAxislist[j] = (ushort)i;
                                iSpaceEndPos[j] = (int)EndPos[i];
                                iSpaceCenterPos[j] = (int)CenterPos[i];

                                j = j + 1;
                            }
                        }
                        if (m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {
                            iRetval = CardFunction.m_LTDMC.set_crd(crd, usCrdNo, (ushort)j, SpaceAxislist);
                            iRetval = CardFunction.m_LTDMC.set_move_vector_curve(crd, usCrdNo, (ushort)usaccvector, 4);
                            iRetval = LTDMC.dmc_set_vector_s_profile(crd, usCrdNo, 0, dbSpara);
                        }
                        if (m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {
                            iRetval1 = CardFunction.m_LTDMC.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, dbSstart, lngVel, dbAcctime, dbAcctime, dbSstop);
                            iRetval1 = CardFunction.m_LTDMC.arc_move_3points(crd, usCrdNo, 3, SpaceAxislist, iSpaceEndPos, iSpaceCenterPos, (ushort)usPrfmode);
                            OutputForm.WriteResult("arc_move_3points" + usCrdNo.ToString(), (short)iRetval1);
                        }

                        break;
                    }

                // Center-and-end arc/helix. The double arrays take the untruncated EndPos1 and
                // CenterPos1, so an end of "100.5" reaches the card as 100.5.
                case 8://圆心终点式圆弧 / 螺旋线 
                    {
                        j = 0;

                        for (i = 0; i < m_totalAxisNum; i++)
                        {
                            if (Axes[i] == 1)
                            {
                                HelixAxislist[j] = (ushort)i;
                                dbEndPos[j] = EndPos1[i];
                                dbCenterPos[j] = CenterPos1[i];
                                iHelixEndPos[j] = (int)EndPos[i];
                                iHelixCenterPos[j] = (int)CenterPos[i];

                                j = j + 1;
                            }
                        }
                        // Here the S profile receives usaccvector as its mode argument. Cases 0 to
                        // 7 pass 0 there and set the curve through set_move_vector_curve. Modes 8
                        // to 10 call neither set_crd nor set_move_vector_curve.
                        if (m_cardType == "DMC5801" || m_cardType == "DMC5401" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00")
                        {
                            iRetval = LTDMC.dmc_set_vector_s_profile(crd, usCrdNo, (ushort)usaccvector, dbSpara);
                            OutputForm.WriteResult("dmc_set_vector_s_profile" + usCrdNo.ToString(), (short)iRetval);
                        }
                        //新卡也支持
                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" ||
                            m_cardType == "DMC5C00" || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {

                            // The six unit-capable cards use set_vector_profile_unit with the
                            // configured speeds. Other supported cards use the multicoor profile
                            // with start and stop speeds of 0.
                            if (m_cardType == "DMC5801" || m_cardType == "DMC5401" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00")
                            {
                                iRetval = CardFunction.m_LTDMC.set_vector_profile_unit(crd, usCrdNo, dbSstart, lngVel, dbAcctime, dbAcctime, dbSstop);
                                OutputForm.WriteResult("set_vector_profile_unit" + usCrdNo.ToString(), (short)iRetval);
                            }
                            else
                            {
                                iRetval = CardFunction.m_LTDMC.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, 0, lngVel, dbAcctime, dbAcctime, 0);
                            }
                            // The axis count is NumChecked, which on DMC5801 may exceed 3.
                            // iSpecial supplies the turn count.
                            iRetval1 = CardFunction.m_LTDMC.arc_move_center_unit(crd, usCrdNo, (ushort)NumChecked, HelixAxislist, dbEndPos, dbCenterPos, (ushort)iPosArc, iSpecial, (ushort)usPrfmode);
                            OutputForm.WriteResult("arc_move_center_unit" + usCrdNo.ToString(), (short)iRetval1);
                        }

                        break;
                    }

                // Radius-and-end arc/helix. It collects the axes the same way as mode 8.
                case 9://半径终点式圆弧 / 螺旋线
                    {
                        j = 0;
                        for (i = 0; i < m_totalAxisNum; i++)
                        {
                            if (Axes[i] == 1)
                            {
                                HelixAxislist[j] = (ushort)i;
                                dbEndPos[j] = EndPos1[i];
                                dbCenterPos[j] = CenterPos1[i];
                                iHelixEndPos[j] = (int)EndPos[i];
                                iHelixCenterPos[j] = (int)CenterPos[i];

                                j = j + 1;
                            }
                        }
                        // Same S-profile call as mode 8, but its result is not written out.
                        if (m_cardType == "DMC5801" || m_cardType == "DMC5401" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00")
                        {
                            iRetval = LTDMC.dmc_set_vector_s_profile(crd, usCrdNo, (ushort)usaccvector, dbSpara);
                        }
                        //新卡也支持
                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" ||
                            m_cardType == "DMC5C00" || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {

                            if (m_cardType == "DMC5801" || m_cardType == "DMC5401" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00")
                            {
                                iRetval = CardFunction.m_LTDMC.set_vector_profile_unit(crd, usCrdNo, dbSstart, lngVel, dbAcctime, dbAcctime, dbSstop);
                                OutputForm.WriteResult("set_vector_profile_unit" + usCrdNo.ToString(), (short)iRetval);
                            }
                            else
                            {
                                iRetval = CardFunction.m_LTDMC.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, 0, lngVel, dbAcctime, dbAcctime, 0);
                            }
                            // Takes dbRadius as a double, so 1500.8 stays 1500.8, unlike the
                            // truncated radius in mode 4.
                            iRetval1 = CardFunction.m_LTDMC.arc_move_radius_unit(crd, usCrdNo, (ushort)NumChecked, HelixAxislist, dbEndPos, dbRadius, (ushort)iPosArc, iSpecial, (ushort)usPrfmode);
                            OutputForm.WriteResult("arc_move_radius_unit" + usCrdNo.ToString(), (short)iRetval1);
                        }
                        break;
                    }

                // Three-point arc/helix. It collects the axes the same way as mode 8.
                case 10://三点式圆弧 / 螺旋线
                    {
                        j = 0;
                        for (i = 0; i < m_totalAxisNum; i++)
                        {
                            if (Axes[i] == 1)
                            {
                                HelixAxislist[j] = (ushort)i;
                                dbEndPos[j] = EndPos1[i];
                                dbCenterPos[j] = CenterPos1[i];
                                iHelixEndPos[j] = (int)EndPos[i];
                                iHelixCenterPos[j] = (int)CenterPos[i];

                                j = j + 1;
                            }
                        }


                        // Same S-profile setup as modes 8 and 9 for the six unit-capable cards.
                        if (m_cardType == "DMC5801" || m_cardType == "DMC5401" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00")
                        {
                            iRetval = LTDMC.dmc_set_vector_s_profile(crd, usCrdNo, (ushort)usaccvector, dbSpara);
                        }
                        //新卡也支持
                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" ||
                            m_cardType == "DMC5C00" || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {

                            if (m_cardType == "DMC5801" || m_cardType == "DMC5401" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00")
                            {
                                iRetval = CardFunction.m_LTDMC.set_vector_profile_unit(crd, usCrdNo, dbSstart, lngVel, dbAcctime, dbAcctime, dbSstop);
                                OutputForm.WriteResult("set_vector_profile_unit" + usCrdNo.ToString(), (short)iRetval);
                            }
                            else
                            {
                                iRetval = CardFunction.m_LTDMC.set_vector_profile_multicoor(crd, usCrdNo, dbSpara, 0, lngVel, dbAcctime, dbAcctime, 0);
                            }
                            // The center-position doubles fill the second point array. The call
                            // takes the turn count but no direction argument.
                            iRetval1 = CardFunction.m_LTDMC.arc_move_3points_unit(crd, usCrdNo, (ushort)NumChecked, HelixAxislist, dbEndPos, dbCenterPos, iSpecial, (ushort)usPrfmode);
                            OutputForm.WriteResult("arc_move_3points_unit" + usCrdNo.ToString(), (short)iRetval1);
                        }

                        break;
                    }
            }

            // The method reports no status to its caller. Results appear only through message
            // boxes and OutputForm entries.
            return;
        }

    }   //end class
}
