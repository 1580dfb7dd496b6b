/*
 * Handles the button clicks and plot painting of a motion-test control. The scope buttons open one
 * scope window, reading the card number from the header text and using a global flag to block a
 * second window. The stop, speed and position buttons send commands to one of four card wrappers,
 * chosen by the m_cardType string. Speed and position values come from rows of m_table. The paint
 * handlers set the plot origin from m_darwType, call changeScale, then draw into an off-screen
 * bitmap. A value of -1 in m_cardNo means no card is connected.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace FenroFen
{
    public partial class moveTestControl : UserControl
    {
        //---------buttons-----------------
        private void multiScope_Click(object sender, EventArgs e)
        {
            // Only one scope window may be open. GlobalVariables.m_bScope is set to true after
            // Show, and nothing in these handlers sets it back to false.
            if (GlobalVariables.m_bScope == false)
            {
                curScope = new scope();
                // "Disconnect" with three trailing spaces marks no connection, so the scope gets
                // card -1. Any other header is split on '-' and the second piece is parsed, so
                // "A-3-x" gives card 3. A header with no '-' makes headTokens[1] throw.
                if (m_headText != "Disconnect   ")
                {
                    string[] headTokens = m_headText.Split('-');
                    curScope.m_cardNo = int.Parse(headTokens[1]);
                }
                else
                {
                    curScope.m_cardNo = -1;
                }
                curScope.Text = "scope-多轴运动";
                // Move type 2 is used for the multi-axis scope; the single-axis path in
                // scopePicS_MouseDown uses 1.
                curScope.m_moveType = 2;
                curScope.m_sampDis = GlobalVariables.m_sampDis;
                curScope.m_rangeTimeMin = GlobalVariables.m_sampTotal;
                curScope.Show();
                GlobalVariables.m_bScope = true;
            }
        }

        private void singleTab_Click(object sender, EventArgs e)
        {

        }

        private void cancelBtn_Click(object sender, EventArgs e)
        {
            // Closes the whole hosting form, not only this control.
            ParentForm.Close();
        }

        private void emgStop_Click(object sender, EventArgs e)
        {
            // With no card (-1) the click does nothing; this check also prevents casting -1 to
            // ushort.
            if (m_cardNo == -1)
            {
                return;
            }
            ushort curCardNo = (ushort)m_cardNo;
            // The card type decides which wrapper receives the stop. These twelve types share
            // m_LTDMC. The checks are separate ifs, so a type that matches none of them sends no
            // command.
            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00"
             || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00"
             || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
            {
                CardFunction.m_LTDMC.emg_stop(curCardNo);
            }
            if (m_cardType == "DMC2410C")
            {
                CardFunction.m_2410C.emg_stop(curCardNo);
            }
            if (m_cardType == "DMC5480")
            {
                CardFunction.m_5480.emg_stop(curCardNo);
            }
            if (m_cardType == "DMC1C80")
            {
                CardFunction.m_1C80.emg_stop(curCardNo);
            }
        }

        private void setSpeedBtn_Click(object sender, EventArgs e)
        {
            // Both arrays hold 32 axes, so m_totalAxisNum must not exceed 32. Flags default to 0,
            // which means not selected.
            int i = 0;
            int[] checkFlag = new int[32];
            double[] maxSpeed = new double[32];
            // For each axis from 1 to m_totalAxisNum, every row is scanned. Only rows with type
            // "5" and a matching 轴数 are used: one row sets the selection flag, the other sets the
            // speed.
            for (i = 1; i <= m_totalAxisNum; ++i)
            {
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow row in m_table.Rows)
                    {
                        string sTemp1 = row["配置类型"].ToString();
                        string sTemp2 = row["配置项"].ToString();
                        string sTemp4 = row["配置名称"].ToString();
                        string sTemp5 = row["轴数"].ToString();
                        string sTemp6 = row["配置值"].ToString();
                        // This parse runs on every row, including unrelated ones, so one row with
                        // a non-numeric axis count makes the whole click throw.
                        int nTemp5 = int.Parse(sTemp5);
                        if (sTemp1 == "5" && sTemp2 == "运动轴选择" && nTemp5 == i)
                        {
                            // "1" selects the axis and "0" clears it; any other value keeps the
                            // previous flag. If several rows match, the last one wins.
                            if (sTemp6 == "1")
                            {
                                checkFlag[i - 1] = 1;
                            }
                            if (sTemp6 == "0")
                            {
                                checkFlag[i - 1] = 0;
                            }
                        }
                        if (sTemp1 == "5" && sTemp4 == "单轴运动参数设置" && sTemp2 == "最大速度(p/s)" && nTemp5 == i)
                        {
                            maxSpeed[i - 1] = double.Parse(sTemp6);
                        }
                    }
                }
            }
            // The table is parsed before the card check, so parse errors still appear when no card
            // is connected.
            if (m_cardNo == -1)
            {
                return;
            }
            ushort curCardNo = (ushort)m_cardNo;
            // Table axis 1 maps to hardware axis index 0. Each selected axis gets its parsed
            // maximum speed through change_speed, with 0 as the last argument.
            for (i = 0; i < m_totalAxisNum; ++i)
            {
                if (checkFlag[i] == 1)
                {
                    if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00"
                        || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00"
                        || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                    {
                        CardFunction.m_LTDMC.change_speed(curCardNo, (ushort)i, maxSpeed[i], 0);
                    }
                    if (m_cardType == "DMC2410C")
                    {
                        CardFunction.m_2410C.change_speed(curCardNo, (ushort)i, maxSpeed[i], 0);
                    }
                    if (m_cardType == "DMC5480")
                    {
                        CardFunction.m_5480.change_speed(curCardNo, (ushort)i, maxSpeed[i], 0);
                    }
                    if (m_cardType == "DMC1C80")
                    {
                        CardFunction.m_1C80.change_speed(curCardNo, (ushort)i, maxSpeed[i], 0);
                    }
                }
            }
        }

        private void setPosBtn_Click(object sender, EventArgs e)
        {
            int i = 0;
            int[] checkFlag = new int[32];
            Int64[] endPos = new Int64[32];
            for (i = 1; i <= m_totalAxisNum; ++i)
            {
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow row in m_table.Rows)
                    {
                        string sTemp1 = row["配置类型"].ToString();
                        string sTemp2 = row["配置项"].ToString();
                        string sTemp4 = row["配置名称"].ToString();
                        string sTemp5 = row["轴数"].ToString();
                        string sTemp6 = row["配置值"].ToString();
                        int nTemp5 = int.Parse(sTemp5);
                        if (sTemp1 == "5" && sTemp2 == "运动轴选择" && nTemp5 == i)
                        {
                            if (sTemp6 == "1")
                            {
                                checkFlag[i - 1] = 1;
                            }
                            if (sTemp6 == "0")
                            {
                                checkFlag[i - 1] = 0;
                            }
                        }

                        // This matches the 终点位置 item under the same single-axis settings name. The
                        // selection rows are read the same way as in setSpeedBtn_Click.
                        if (sTemp1 == "5" && sTemp4 == "单轴运动参数设置" && sTemp2 == "终点位置" && nTemp5 == i)     //终点位置
                        {
                            // The value is parsed as Int64 but later cast to int, which keeps only
                            // the low 32 bits when the value is outside the int range.
                            endPos[i - 1] = Int64.Parse(sTemp6);
                        }
                    }
                }
            }
            if (m_cardNo == -1)
            {
                return;
            }
            ushort curCardNo = (ushort)m_cardNo;
            for (i = 0; i < m_totalAxisNum; ++i)
            {
                if (checkFlag[i] == 1)
                {
                    // No branch here covers DMC1C80, so for that card type this handler sends no
                    // command.
                    if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00"
                     || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00"
                     || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                    {
                        // reset_target_position receives the new end position for the selected
                        // axis, with 0 as the last argument.
                        CardFunction.m_LTDMC.reset_target_position(curCardNo, (ushort)i, (int)endPos[i], 0);
                    }
                    if (m_cardType == "DMC2410C")
                    {
                        CardFunction.m_2410C.reset_target_position(curCardNo, (ushort)i, (int)endPos[i], 0);
                    }
                    if (m_cardType == "DMC5480")
                    {
                        CardFunction.m_5480.reset_target_position(curCardNo, (ushort)i, (int)endPos[i], 0);
                    }
                }
            }
        }

        private void saveBtn_Click(object sender, EventArgs e)
        {
            // Both save buttons call the same method, saving m_table under the current card type.
            GlobalVariables.saveTable(m_cardType, m_table);
        }

        private void saveBtn2_Click(object sender, EventArgs e)
        {
            GlobalVariables.saveTable(m_cardType, m_table);
        }



        //--------------------图像绘制------------------------
        private void scopePicS_MouseDown(object sender, MouseEventArgs e)
        {
            // The scope opens only while m_bScopePicShow is false, on a left click, and when no
            // scope is already open.
            if (m_bScopePicShow == false)
            {
                if (e.Button == MouseButtons.Left && GlobalVariables.m_bScope == false)
                {
                    curScope = new scope();
                    if (m_headText != "Disconnect   ")
                    {
                        string[] headTokens = m_headText.Split('-');
                        curScope.m_cardNo = int.Parse(headTokens[1]);
                    }
                    else
                    {
                        curScope.m_cardNo = -1;
                    }
                    curScope.Text = "scope-单轴运动";
                    curScope.m_moveType = 1;
                    curScope.m_sampDis = GlobalVariables.m_sampDis;
                    curScope.m_rangeTimeMin = GlobalVariables.m_sampTotal;
                    curScope.Show();
                    GlobalVariables.m_bScope = true;
                }
            }
        }

        private void scopePicS_Paint(object sender, PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            m_drawOrgPt.X = (float)m_duPageLeft;
            m_drawOrgPt.Y = (float)m_duPageBottom;
            // By default the origin is the bottom-left corner. Types 1, 2 and 4 move Y up to
            // mid-height so negative values fit; for example, bottom 400 and height 300 give Y =
            // 250. Types 3 and 4 move X to mid-width.
            if (m_darwType == 1 || m_darwType == 2 || m_darwType == 4)
            {
                m_drawOrgPt.Y = (float)(m_duPageBottom - m_duPageHeight / 2);
            }
            if (m_darwType == 3 || m_darwType == 4)
            {
                m_drawOrgPt.X = (float)(m_duPageLeft + m_duPageWidth / 2);
            }
            // Each paint builds a new bitmap of the page size, draws into it, copies it to the
            // screen in one call, then disposes both objects.
            Bitmap bitmap = new Bitmap(m_nPageWidth, m_nPageHeight);
            Graphics gra = Graphics.FromImage(bitmap);
            // The scales are recomputed from the current ranges before drawSampleLines is called,
            // so each repaint uses up-to-date ranges.
            changeScale();
            drawSampleLines(gra, 0);
            g.DrawImage(bitmap, 0, 0);
            gra.Dispose();
            bitmap.Dispose();
        }
        /// <summary>
        /// Same as scopePicS_Paint except that drawSampleLines is called with 1 instead of 0.
        /// </summary>
        private void scopePicM_Paint(object sender, PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            m_drawOrgPt.X = (float)m_duPageLeft;
            m_drawOrgPt.Y = (float)m_duPageBottom;
            if (m_darwType == 1 || m_darwType == 2 || m_darwType == 4)
            {
                m_drawOrgPt.Y = (float)(m_duPageBottom - m_duPageHeight / 2);
            }
            if (m_darwType == 3 || m_darwType == 4)
            {
                m_drawOrgPt.X = (float)(m_duPageLeft + m_duPageWidth / 2);
            }
            Bitmap bitmap = new Bitmap(m_nPageWidth, m_nPageHeight);
            Graphics gra = Graphics.FromImage(bitmap);
            changeScale();
            drawSampleLines(gra, 1);
            g.DrawImage(bitmap, 0, 0);
            gra.Dispose();
            bitmap.Dispose();
        }

        /// <summary>
        /// Sets pixels per unit for each axis from the larger of the current range and its minimum,
        /// so a small range cannot make the scale too large. For example, width 600 with
        /// rangeTime[1] = 2 and a minimum of 10 gives 60 per unit. Any m_darwType other than 0 to 4
        /// leaves the scales unchanged.
        /// </summary>
        private void changeScale()
        {
            if (m_darwType == 0)
            {
                m_xScale = (float)(m_duPageWidth / Math.Max(m_rangeTime[1], m_rangeTimeMin));
                m_yScale = (float)(m_duPageHeight / Math.Max(m_rangeSpeed[1], m_rangeSpeedMin));
            }
            if (m_darwType == 1)
            {
                m_xScale = (float)(m_duPageWidth / Math.Max(m_rangeTime[1], m_rangeTimeMin));
                // Position is drawn above and below the centre line, so the range is doubled to
                // fit both halves of the page height.
                m_yScale = (float)(m_duPageHeight / (2 * Math.Max(m_rangePos[1], m_rangePosMin)));
            }
            if (m_darwType == 2)
            {
                m_xScale = (float)(m_duPageWidth / Math.Max(m_rangeTime[1], m_rangeTimeMin));
                m_yScale = (float)(m_duPageHeight / (2 * Math.Max(m_rangeAcc[1], m_rangeAccMin)));
            }
            if (m_darwType == 3)
            {
                // For type 3, position is on the horizontal axis and centred, so the doubled
                // position range divides the page width.
                m_xScale = (float)(m_duPageWidth / (2 * Math.Max(m_rangePos[1], m_rangePosMin)));
                m_yScale = (float)(m_duPageHeight / Math.Max(m_rangeSpeed[1], m_rangeSpeedMin));
            }
            if (m_darwType == 4)
            {
                // Both scales use the page height and the same position range, so type 4 draws
                // with equal X and Y scales.
                m_xScale = (float)(m_duPageHeight / (2 * Math.Max(m_rangePos[1], m_rangePosMin)));
                m_yScale = (float)(m_duPageHeight / (2 * Math.Max(m_rangePos[1], m_rangePosMin)));
            }
        }

    }
}
