/*
 * Refreshes a motion-card test panel and handles its stop, clear-position and multi-axis start
 * buttons. Each handler first scans the configuration rows in m_table for the node that matches
 * the selected tab, then, only when m_cardNo is not -1, calls the API object that matches
 * m_cardType. The timer tick reads speed, position, done state and axis I/O bits for every axis
 * and mirrors them into both status grids and the LED picture boxes. The multi-axis start launches
 * the test, the Sampling thread and the scope windows, and the clear button resets m_bSampling so
 * a later start can launch a new sampling thread.
 */
using System;
using System.Data;
using System.Drawing;
using System.Threading;
using System.Windows.Forms;

namespace FenroFen
{
    public partial class moveTestControl : UserControl
    {
        /// <summary>
        /// Runs on every timer tick. It reads the live axis state from the card, redraws the status
        /// grids only when a position or speed has changed, and always redraws the run/stop cells
        /// and the LEDs.
        /// </summary>
        void workTimer_Tick(object sender, EventArgs e)
        {
            // Decides whether row 0 shows the encoder (feedback) count or the commanded position.
            // It stays false unless the matching config row says "反馈位置"; "指令位置" or no matching row
            // keeps command position.
            bool feedBackFlag = false;

            // The config node to look up depends on the tab: index 0 uses node "6", any other tab
            // uses node "8". clearBtn_Click uses the same choice, so both handlers read the same
            // counting setting.
            string nodeStr = "8";
            if (testControl.SelectedIndex == 0)
                nodeStr = "6";

            // If several rows match, the last one in table order decides the flag.
            if (this.m_table.Rows.Count > 0)
            {
                foreach (DataRow dr in m_table.Rows)
                {
                    string node = dr["配置类型"].ToString();
                    string nodeName = dr["配置名称"].ToString();
                    string configName = dr["配置项"].ToString();
                    string configValue = dr["配置值"].ToString();

                    if ((node == nodeStr) && (configName == "位置计数选择"))
                    {
                        if (configValue == "指令位置")
                        {
                            feedBackFlag = false;
                        }
                        else if (configValue == "反馈位置")
                        {
                            feedBackFlag = true;
                        }
                    }
                }
            }
            // Fixed 100-slot buffers indexed by zero-based axis; every loop below assumes
            // m_totalAxisNum is at most 100.
            long[] speedBuffer = new long[100];
            long[] posBuffer = new long[100];
            long[] posBufferTmp = new long[100];
            long[] speedBufferTmp = new long[100];
            int[] doneBuffer = new int[100];

            int axis = 0;
            int flag = 0;

            // Grid columns are one-based (cell 1 is axis 0), so the values are stored at axis - 1.
            // long.Parse throws if a cell does not hold an integer, so row 0 and row 1 must always
            // contain plain numbers.
            for (axis = 1; axis <= this.m_totalAxisNum; axis++)
            {
                singleStatusData.Rows[0].Cells[axis].Value.ToString();
                posBufferTmp[axis - 1] = long.Parse(MultiStatusData.Rows[0].Cells[axis].Value.ToString());
            }
            for (axis = 1; axis <= this.m_totalAxisNum; axis++)
            {
                singleStatusData.Rows[1].Cells[axis].Value.ToString();
                speedBufferTmp[axis - 1] = long.Parse(MultiStatusData.Rows[1].Cells[axis].Value.ToString());
            }

            // With no card open, the method returns after the grid reads, so no card call and no
            // redraw happens.
            if (m_cardNo == -1)
            {
                return;
            }
            ushort m_cardNum = (ushort)m_cardNo;
            for (axis = 0; axis < this.m_totalAxisNum; axis++)
            {
                // All of these model strings share the LTDMC call set. The other branches are
                // separate API objects, and an unknown model string leaves that axis's buffers at
                // zero.
                if (m_cardType == "DMC3400" ||
                    m_cardType == "DMC3600" ||
                    m_cardType == "DMC3800" ||
                    m_cardType == "DMC3C00" ||
                    m_cardType == "DMC5600" ||
                    m_cardType == "DMC5400" ||
                    m_cardType == "DMC5800" ||
                    m_cardType == "DMC5C00" ||
                    m_cardType == "DMC3410" ||
                    m_cardType == "DMC5410" ||
                    m_cardType == "DMC5801" ||
                    m_cardType == "DMC5401")
                {
                    // The card's speed value is cast to long so it can be compared with the
                    // integer parsed from the grid.
                    speedBuffer[axis] = (long)CardFunction.m_LTDMC.read_current_speed(m_cardNum, (ushort)axis);
                    if (feedBackFlag)
                    {
                        posBuffer[axis] = CardFunction.m_LTDMC.get_encoder(m_cardNum, (ushort)axis);
                    }
                    else
                    {
                        posBuffer[axis] = CardFunction.m_LTDMC.get_position(m_cardNum, (ushort)axis);
                    }
                    // A zero from check_done is treated below as "still moving"; any other value
                    // shows the axis as stopped.
                    doneBuffer[axis] = CardFunction.m_LTDMC.check_done(m_cardNum, (ushort)axis);
                }
                if (m_cardType == "DMC2410C")
                {
                    speedBuffer[axis] = (long)CardFunction.m_2410C.read_current_speed(m_cardNum, (ushort)axis);
                    if (feedBackFlag)
                    {
                        posBuffer[axis] = CardFunction.m_2410C.get_encoder(m_cardNum, (ushort)axis);
                    }
                    else
                    {
                        posBuffer[axis] = CardFunction.m_2410C.get_position(m_cardNum, (ushort)axis);
                    }
                    doneBuffer[axis] = CardFunction.m_2410C.check_done(m_cardNum, (ushort)axis);
                }
                if (m_cardType == "DMC5480")
                {
                    speedBuffer[axis] = (long)CardFunction.m_5480.read_current_speed(m_cardNum, (ushort)axis);
                    if (feedBackFlag)
                    {
                        posBuffer[axis] = CardFunction.m_5480.get_encoder(m_cardNum, (ushort)axis);
                    }
                    else
                    {
                        posBuffer[axis] = CardFunction.m_5480.get_position(m_cardNum, (ushort)axis);
                    }
                    doneBuffer[axis] = CardFunction.m_5480.check_done(m_cardNum, (ushort)axis);
                }
                if (m_cardType == "DMC1C80")
                {
                    speedBuffer[axis] = (long)CardFunction.m_1C80.read_current_speed(m_cardNum, (ushort)axis);
                    if (feedBackFlag)
                    {
                        posBuffer[axis] = CardFunction.m_1C80.get_encoder(m_cardNum, (ushort)axis);
                    }
                    else
                    {
                        posBuffer[axis] = CardFunction.m_1C80.get_position(m_cardNum, (ushort)axis);
                    }
                    doneBuffer[axis] = CardFunction.m_1C80.check_done(m_cardNum, (ushort)axis);
                }
                // flag becomes 1 if any one axis differs from what the grid shows, and then every
                // axis is rewritten. This avoids rewriting the cells on ticks where nothing moved.
                if ((speedBuffer[axis] != speedBufferTmp[axis]) ||
                    (posBuffer[axis] != posBufferTmp[axis]))
                {
                    flag = 1;
                }
            }
            {
                // Row 2 of each grid is the per-axis run state, shown green while moving and white
                // when stopped.
                string status = "停止";
                for (axis = 1; axis <= this.m_totalAxisNum; axis++)
                {
                    if (doneBuffer[axis - 1] == 0)
                    {
                        singleStatusData.Rows[2].Cells[axis].Style.BackColor = Color.Green;
                        this.MultiStatusData.Rows[2].Cells[axis].Style.BackColor = Color.Green;
                        status = "运动中";
                        // GetGridContext may replace the text through ref with a translated
                        // string; the Chinese text is the key passed in.
                        GlobalVariables.g_LangManager.GetGridContext(status, ref status);
                        // Appending one of these suffixes cycles the moving text through zero to
                        // three dots, one step per second of tick time.
                        string[] arr = { "   ", ".  ", ".. ", "..." };
                        // m_statusIndex is a member counter kept across ticks. It wraps when it
                        // reaches 4000 / Interval ticks, which is about four seconds. Example:
                        // with Interval 100 it wraps at 40, and indexTmp = index*100/1000 runs
                        // 0..3, changing every 10 ticks. It advances once for each moving axis, so
                        // with several axes moving the dots cycle faster.
                        if (m_statusIndex == 4000 / workTimer.Interval)
                        {
                            m_statusIndex = 0;
                        }
                        int indexTmp = m_statusIndex * workTimer.Interval / 1000;
                        singleStatusData.Rows[2].Cells[axis].Value = status + arr[indexTmp];
                        MultiStatusData.Rows[2].Cells[axis].Value = status + arr[indexTmp];
                        m_statusIndex++;
                    }
                    else
                    {
                        singleStatusData.Rows[2].Cells[axis].Style.BackColor = Color.White;
                        // Writes the untranslated key first, reads it back, and replaces it with
                        // the translated text. The Multi grid below gets the same treatment.
                        singleStatusData.Rows[2].Cells[axis].Value = "停止";
                        status = singleStatusData.Rows[2].Cells[axis].Value.ToString();
                        GlobalVariables.g_LangManager.GetGridContext(status, ref status);
                        singleStatusData.Rows[2].Cells[axis].Value = status;
                        MultiStatusData.Rows[2].Cells[axis].Style.BackColor = Color.White;
                        MultiStatusData.Rows[2].Cells[axis].Value = "停止";
                        status = MultiStatusData.Rows[2].Cells[axis].Value.ToString();
                        GlobalVariables.g_LangManager.GetGridContext(status, ref status);
                        MultiStatusData.Rows[2].Cells[axis].Value = status;
                    }
                }
                if (flag != 0)
                {
                    for (axis = 1; axis <= this.m_totalAxisNum; axis++)
                    {
                        // Both grids get identical position and speed values, so the single and
                        // multi views stay the same.
                        singleStatusData.Rows[0].Cells[axis].Value = posBuffer[axis - 1].ToString();
                        MultiStatusData.Rows[0].Cells[axis].Value = posBuffer[axis - 1].ToString();
                    }
                    for (axis = 1; axis <= this.m_totalAxisNum; axis++)
                    {
                        singleStatusData.Rows[1].Cells[axis].Value = speedBuffer[axis - 1].ToString();
                        MultiStatusData.Rows[1].Cells[axis].Value = speedBuffer[axis - 1].ToString();
                    }
                    flag = 0;
                }

                // One I/O status word is read per axis. Each bit drives one LED pair: bit value 1
                // for p_ALM, 2 for p_PEL, 4 for p_MEL, 8 for p_EMG and 16 for p_ORG. A set bit
                // shows led_down and a clear bit shows led_up.
                long alm_io_value = 0;
                // If m_cardType matches no branch, alm_io_value keeps the previous axis's value (0
                // for the first axis), so the LEDs repeat that state.
                for (axis = 0; axis < this.m_totalAxisNum; axis++)
                {
                    if (m_cardType == "DMC3400" ||
                    m_cardType == "DMC3600" ||
                    m_cardType == "DMC3800" ||
                    m_cardType == "DMC3C00" ||
                    m_cardType == "DMC5600" ||
                    m_cardType == "DMC5400" ||
                    m_cardType == "DMC5800" ||
                    m_cardType == "DMC5C00" ||
                    m_cardType == "DMC3410" ||
                    m_cardType == "DMC5410" ||
                    m_cardType == "DMC5801" ||
                    m_cardType == "DMC5401")
                    {
                        alm_io_value = CardFunction.m_LTDMC.axis_io_status(m_cardNum, (ushort)axis);
                    }
                    if (m_cardType == "DMC2410C")
                    {
                        alm_io_value = CardFunction.m_2410C.axis_io_status(m_cardNum, (ushort)axis);
                    }
                    if (m_cardType == "DMC5480")
                    {
                        alm_io_value = CardFunction.m_5480.axis_io_status(m_cardNum, (ushort)axis);
                    }
                    if (m_cardType == "DMC1C80")
                    {
                        alm_io_value = CardFunction.m_1C80.axis_io_status(m_cardNum, (ushort)axis);
                    }

                    if ((alm_io_value & 1) == 1)
                    {
                        p_ALM[axis].BackgroundImage = global::FenroFen.Properties.Resources.led_down;
                        p_ALM2[axis].BackgroundImage = global::FenroFen.Properties.Resources.led_down;
                    }
                    else
                    {
                        p_ALM[axis].BackgroundImage = global::FenroFen.Properties.Resources.led_up;
                        p_ALM2[axis].BackgroundImage = global::FenroFen.Properties.Resources.led_up;
                    }
                    if ((alm_io_value & 2) == 2)
                    {
                        p_PEL[axis].BackgroundImage = global::FenroFen.Properties.Resources.led_down;
                        p_PEL2[axis].BackgroundImage = global::FenroFen.Properties.Resources.led_down;
                    }
                    else
                    {
                        p_PEL[axis].BackgroundImage = global::FenroFen.Properties.Resources.led_up;
                        p_PEL2[axis].BackgroundImage = global::FenroFen.Properties.Resources.led_up;
                    }
                    if ((alm_io_value & 4) == 4)
                    {
                        p_MEL[axis].BackgroundImage = global::FenroFen.Properties.Resources.led_down;
                        p_MEL2[axis].BackgroundImage = global::FenroFen.Properties.Resources.led_down;
                    }
                    else
                    {
                        p_MEL[axis].BackgroundImage = global::FenroFen.Properties.Resources.led_up;
                        p_MEL2[axis].BackgroundImage = global::FenroFen.Properties.Resources.led_up;
                    }
                    if ((alm_io_value & 8) == 8)
                    {
                        p_EMG[axis].BackgroundImage = global::FenroFen.Properties.Resources.led_down;
                        p_EMG2[axis].BackgroundImage = global::FenroFen.Properties.Resources.led_down;
                    }
                    else
                    {
                        p_EMG[axis].BackgroundImage = global::FenroFen.Properties.Resources.led_up;
                        p_EMG2[axis].BackgroundImage = global::FenroFen.Properties.Resources.led_up;
                    }
                    if ((alm_io_value & 16) == 16)
                    {
                        p_ORG[axis].BackgroundImage = global::FenroFen.Properties.Resources.led_down;
                        p_ORG2[axis].BackgroundImage = global::FenroFen.Properties.Resources.led_down;
                    }
                    else
                    {
                        p_ORG[axis].BackgroundImage = global::FenroFen.Properties.Resources.led_up;
                        p_ORG2[axis].BackgroundImage = global::FenroFen.Properties.Resources.led_up;
                    }
                }

                // Forces both scope picture boxes to repaint on every tick, including ticks where
                // no value changed.
                scopePicS.Invalidate();
                scopePicM.Invalidate();
            }
        }


        /// <summary>
        /// Stops the axes marked "运动轴选择" = "1" in config, using the stop mode set in config. On
        /// LTDMC models the result of each call is logged.
        /// </summary>
        private void stopBtn_Click(object sender, EventArgs e)
        {
            // The tab picks the pair of config nodes: tab 0 uses "5" for axis selection and "6"
            // for stop mode, other tabs use "7" and "8". The "8" value also selects the
            // coordinated stop path below.
            string nodeStrMTCOOR = "8";
            string nodeStrMT = "7";
            // Per-axis arrays sized 32, so the handler supports at most 32 axes.
            int[] stopAxis = new int[32];
            if (testControl.SelectedIndex == 0)
            {
                nodeStrMTCOOR = "6";
                nodeStrMT = "5";
            }
            int cnt;
            int stopMode = 0;
            // Decel holds a per-axis value read from config. Only the DMC2410C, DMC5480 and
            // DMC1C80 stop calls use it.
            double[] Decel = new double[32];
            ushort coorSystem = 0;
            // The whole table is rescanned for each axis. Only axis selection and Decel depend on
            // cnt, so stopMode and coorSystem end up as the value of the last matching row.
            for (cnt = 1; cnt <= this.m_totalAxisNum; cnt++)
            {
                if (this.m_table.Rows.Count > 0)
                {
                    foreach (DataRow dr in m_table.Rows)
                    {
                        string node = dr["配置类型"].ToString();
                        string nodeName = dr["配置名称"].ToString();
                        string configName = dr["配置项"].ToString();
                        string axisNum = dr["轴数"].ToString();
                        string configValue = dr["配置值"].ToString();
                        // int.Parse runs on every row, so a row whose "轴数" column is not an
                        // integer throws before any axis is stopped.
                        int mAxis = int.Parse(axisNum);

                        if ((node == nodeStrMT) &&
                            (configName == "运动轴选择") &&
                            (mAxis == cnt))
                        {
                            // A value other than "1" or "0" leaves the axis at its default 0,
                            // which means it is not stopped.
                            if (configValue == "1")
                            {
                                stopAxis[cnt - 1] = 1;
                            }
                            else if (configValue == "0")
                            {
                                stopAxis[cnt - 1] = 0;
                            }
                        }
                        if ((node == nodeStrMTCOOR) &&
                            (configName == "停止方式"))
                        {
                            if (configValue == "减速停止")
                            {
                                // "减速停止" maps to mode 0 and "立即停止" maps to mode 1. This integer
                                // goes straight to the card stop calls.
                                stopMode = 0;
                            }
                            else if (configValue == "立即停止")
                            {
                                stopMode = 1;
                            }
                        }
                        if (((node == "5") &&
                            (nodeName == "单轴运动参数设置") &&
                            (configName == "加速度")) ||
                            ((configName == "加速时间(s)") &&
                            (mAxis == cnt)))
                        {
                            Decel[(cnt - 1)] = double.Parse(configValue);
                        }
                        // The coordinate system number always comes from node "8", whichever tab
                        // is selected.
                        if ((node == "8") && (configName == "坐标系号"))
                        {
                            coorSystem = ushort.Parse(configValue);
                        }
                    }
                }
            }
            if (m_cardNo == -1)
            {
                return;
            }
            ushort m_cardNum = (ushort)m_cardNo;

            // ret is ushort but is logged as short, so any code above 32767 would print as a
            // negative number.
            ushort ret = 0;
            for (cnt = 0; cnt < this.m_totalAxisNum; cnt++)
            {
                if (stopAxis[cnt] == 1)
                {
                    if (m_cardType == "DMC3400" ||
                        m_cardType == "DMC3600" ||
                        m_cardType == "DMC3800" ||
                        m_cardType == "DMC3C00" ||
                        m_cardType == "DMC5600" ||
                        m_cardType == "DMC5400" ||
                        m_cardType == "DMC5800" ||
                        m_cardType == "DMC5C00" ||
                        m_cardType == "DMC3410" ||
                        m_cardType == "DMC5410" ||
                        m_cardType == "DMC5801" ||
                        m_cardType == "DMC5401")
                    {
                        // On the non-zero tab (node "8") a selected axis triggers stop_multicoor
                        // for the whole coordinate system instead of a single-axis stop. The call
                        // repeats once for each selected axis.
                        if (nodeStrMTCOOR == "8")
                        {
                            ret = CardFunction.m_LTDMC.stop_multicoor(m_cardNum, coorSystem, (ushort)stopMode);
                            OutputForm.WriteResult("stop_multicoor", (short)ret);
                        }
                        else
                        {
                            // Single-axis stop on LTDMC models passes 0 as the last argument; the
                            // config Decel value is not used here.
                            ret = CardFunction.m_LTDMC.stop(m_cardNum, (ushort)cnt, (ushort)stopMode, 0);
                            OutputForm.WriteResult("stop" + cnt.ToString(), (short)ret);
                        }
                    }
                    if (m_cardType == "DMC2410C")
                    {
                        CardFunction.m_2410C.stop(m_cardNum, (ushort)cnt, (ushort)stopMode, Decel[cnt]);
                    }
                    if (m_cardType == "DMC5480")
                    {
                        CardFunction.m_5480.stop(m_cardNum, (ushort)cnt, (ushort)stopMode, Decel[cnt]);
                    }
                    if (m_cardType == "DMC1C80")
                    {
                        CardFunction.m_1C80.stop(m_cardNum, (ushort)cnt, (ushort)stopMode, Decel[cnt]);
                    }
                }
            }
        }

        /// <summary>
        /// Clears the sampling flag and the sample arrays, then zeroes either the encoder or the
        /// command position of every axis. Which one is zeroed follows the same "位置计数选择" setting
        /// the timer uses to choose what it displays.
        /// </summary>
        private void clearBtn_Click(object sender, EventArgs e)
        {
            // Setting m_bSampling to false lets the next multiBtn_Click start a new Sampling
            // thread.
            m_bSampling = false;
            this.ResetArray();

            int i;
            bool feedBackFlag = false;
            string nodeStr = "8";
            if (testControl.SelectedIndex == 0)
                nodeStr = "6";
            if (this.m_table.Rows.Count > 0)
            {
                foreach (DataRow dr in m_table.Rows)
                {
                    string node = dr["配置类型"].ToString();
                    string nodeName = dr["配置名称"].ToString();
                    string configName = dr["配置项"].ToString();
                    string configValue = dr["配置值"].ToString();

                    if ((node == nodeStr) && (configName == "位置计数选择"))
                    {
                        if (configValue == "指令位置")
                        {
                            feedBackFlag = false;
                        }
                        else if (configValue == "反馈位置")
                        {
                            feedBackFlag = true;
                        }
                    }
                }
            }

            // The sample arrays and the flag are reset even when no card is open; only the
            // hardware writes are skipped.
            if (m_cardNo == -1)
            {
                return;
            }
            ushort m_cardNum = (ushort)m_cardNo;
            // Every axis up to m_totalAxisNum is zeroed, whether or not it is selected in config.
            for (i = 0; i < this.m_totalAxisNum; i++)
            {
                if (m_cardType == "DMC3400" ||
                    m_cardType == "DMC3600" ||
                    m_cardType == "DMC3800" ||
                    m_cardType == "DMC3C00" ||
                    m_cardType == "DMC5600" ||
                    m_cardType == "DMC5400" ||
                    m_cardType == "DMC5800" ||
                    m_cardType == "DMC5C00" ||
                    m_cardType == "DMC3410" ||
                    m_cardType == "DMC5410" ||
                    m_cardType == "DMC5801" ||
                    m_cardType == "DMC5401")
                {
                    if (feedBackFlag)
                    {
                        CardFunction.m_LTDMC.set_encoder(m_cardNum, (ushort)i, 0);
                    }
                    else
                    {
                        CardFunction.m_LTDMC.set_position(m_cardNum, (ushort)i, 0);
                    }
                }
                if (m_cardType == "DMC2410C")
                {
                    if (feedBackFlag)
                    {
                        CardFunction.m_2410C.set_encoder(m_cardNum, (ushort)i, 0);
                    }
                    else
                    {
                        CardFunction.m_2410C.set_position(m_cardNum, (ushort)i, 0);
                    }
                }
                if (m_cardType == "DMC5480")
                {
                    if (feedBackFlag)
                    {
                        CardFunction.m_5480.set_encoder(m_cardNum, (ushort)i, 0);
                    }
                    else
                    {
                        CardFunction.m_5480.set_position(m_cardNum, (ushort)i, 0);
                    }
                }
                if (m_cardType == "DMC1C80")
                {
                    if (feedBackFlag)
                    {
                        CardFunction.m_1C80.set_encoder(m_cardNum, (ushort)i, 0);
                    }
                    else
                    {
                        CardFunction.m_1C80.set_position(m_cardNum, (ushort)i, 0);
                    }
                }
            }
        }

    

        /// <summary>
        /// Starts the multi-axis test, starts sampling if it is not already running, and opens each
        /// scope window whose checkbox is ticked.
        /// </summary>
        private void multiBtn_Click(object sender, EventArgs e)
        {
            OutputForm.WriteLine("--------------TestStart--------------");

            int axis = 0;
            int num = 0;
            // Marks each axis with node "7" "运动轴选择" = "1" and counts them in num. As in
            // stopBtn_Click, the table is rescanned once per axis.
            int[] multiAxis = new int[32];
            for (axis = 1; axis <= this.m_totalAxisNum; axis++)
            {
                if (this.m_table.Rows.Count > 0)
                {
                    foreach (DataRow dr in m_table.Rows)
                    {
                        string node = dr["配置类型"].ToString();
                        string configName = dr["配置项"].ToString();
                        string axisNum = dr["轴数"].ToString();
                        string configValue = dr["配置值"].ToString();
                        // int.Parse on every row's axis column throws on a non-integer value and
                        // aborts the handler after the start marker is logged.
                        int mAxis = int.Parse(axisNum);

                        if ((node == "7") &&
                            (configName == "运动轴选择") &&
                            (mAxis == axis))
                        {
                            if (configValue == "1")
                            {
                                multiAxis[axis - 1] = 1;
                                num++;
                            }
                            else if (configValue == "0")
                            {
                                multiAxis[axis - 1] = 0;
                            }
                        }
                    }
                }
            }

            // The test starts before the sampling thread is created, so the first samples may come
            // from a move that is already running.
            TestStartMulti();

            // The m_bSampling guard keeps repeated clicks from starting a second Sampling thread.
            // The flag is set before the thread starts, and clearBtn_Click is what resets it.
            if (!m_bSampling)
            {
                m_bSampling = true;
                this.ResetArray();
                myThread = new Thread(Sampling);
                // The sampling thread runs at highest priority, likely so it keeps its timing
                // while the UI thread is busy redrawing.
                myThread.Priority = ThreadPriority.Highest;
                myThread.Start();
            }

            if (STcheckBox.Checked)
            {
                // Each global flag makes the scope window open only once. The flag is set even
                // when the window already existed, and nothing in this handler clears it.
                if (!GlobalVariables.m_STcope)
                {
                    stscope = new scopeST();
                    // Every scope gets m_moveType 1 here. The four windows are placed in a
                    // two-by-two layout at x 50 or 240 and y 30 or 230.
                    stscope.m_moveType = 1;
                    stscope.m_totalAxisNum = this.m_totalAxisNum;
                    stscope.Location = new System.Drawing.Point(50, 30);
                    stscope.Show();
                }
                GlobalVariables.m_STcope = true;
            }

            if (PTcheckBox.Checked)
            {
                if (!GlobalVariables.m_PTcope)
                {
                    ptscope = new scopePT();
                    ptscope.m_moveType = 1;
                    ptscope.m_totalAxisNum = this.m_totalAxisNum;
                    ptscope.Location = new System.Drawing.Point(50 + 190, 30);

                    ptscope.Show();
                }
                GlobalVariables.m_PTcope = true;
            }
            if (ATcheckBox.Checked)
            {
                if (!GlobalVariables.m_ATcope)
                {
                    atscope = new scopeAT();

                    atscope.Location = new System.Drawing.Point(50, 230);
                    atscope.m_moveType = 1;
                    atscope.m_totalAxisNum = this.m_totalAxisNum;
                    atscope.Show();
                }
                GlobalVariables.m_ATcope = true;
            }
            if (XYcheckBox.Checked)
            {
                if (!GlobalVariables.m_XYcope)
                {
                    xyscope = new scopeXY();
                    xyscope.Location = new System.Drawing.Point(50 + 190, 230);
                    xyscope.m_moveType = 1;
                    xyscope.m_totalAxisNum = this.m_totalAxisNum;
                    xyscope.Show();
                }
                GlobalVariables.m_XYcope = true;
            }
        }
    }
}
