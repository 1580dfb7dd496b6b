/*
 * Top-most XY plot window that draws a motion path from moveTestControl.m_posData on a 10 ms
 * timer; the timer only invalidates the picture box and its Paint handler does the work. Each
 * paint places the origin (left edge when no value is negative, else centre), recomputes one
 * pulses-to-pixels scale, then renders grid, axes and path into an off-screen bitmap copied to the
 * screen. The flat position list is read in groups of m_totalAxisNum values per sample, and the
 * plotted axes are the first two marked selected in the configuration table for the current move
 * type. Load and Resize derive the plot rectangle from the box size minus fixed margins.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Data;
using System.Windows.Forms;

namespace FenroFen
{
    public partial class scopeXY : Form
    {
        /// <summary>
        /// Captured once when the form is built, so a later change of mainForm.m_curindex does not
        /// switch the table this window reads; rows must have the columns 配置类型, 配置项, 配置值 and 轴数.
        /// </summary>
        private System.Data.DataTable m_table = mainForm.m_tableList[mainForm.m_curindex];

        public string m_cardType;
        public int m_cardNo;
        public int m_moveType;  // 0-绝对运动   1-相对运动
        public int m_totalAxisNum = 2;

    	private int m_nPageWidth;			// 图形窗口实际宽度（通常为PictureBox 的宽度）
        private int m_nPageHeight;			// 图形窗口实际高度（通常为PictureBox 的高度）
    	private double m_duPageWidth;		// 坐标系宽度
    	private double m_duPageHeight;		// 坐标系高度
        private double m_duPageLeft;        // 坐标系左边距
        private double m_duPageBottom;      // 坐标系下边距
        private double m_duPageTop;         // 坐标系上边距
        private double m_duPageRight;       // 坐标系右边距
        private float m_yScale = 1;			// 图像与真实坐标的高度比例
    	private float m_xScale = 1;            // 图像与真实坐标的宽度比例
        private double m_minDis=50 ;		// 图像上坐标刻度之间的最小距离
        public double m_rangeTimeMin = 500; // 全局时间段范围
        /// <summary>
        /// Floor for the scale: the vertical half-range is never taken below this many pulses, even
        /// when moveTestControl.m_rangePos[1] is smaller.
        /// </summary>
        public double m_rangePosMin = 1000; // 全局位置段范围
        private PointF m_drawOrgPt = new PointF(0.0F, 0.0F);    // 画图的原点坐标

        /// <summary>
        /// Applied on both left and right, so the plot width is the box width minus 100 pixels.
        /// </summary>
        private int m_xDisLeft = 50;    // 左边距离
        /// <summary>
        /// Applied on both top and bottom, so the plot height is the box height minus 40 pixels.
        /// </summary>
        private int m_yDisLeft = 20;    // 上边距离

        /// <summary>
        /// After each paint this is the same list object as moveTestControl.m_posData, not a copy;
        /// values are interleaved, m_totalAxisNum per sample.
        /// </summary>
        List<double> m_posData = new List<double>();

        /// <summary>
        /// 1 when every position value is zero or above, 0 for an empty list or any negative value;
        /// set by countXY and read by the paint handler to place the origin.
        /// </summary>
        int m_x = 1;

        Pen mypen = new Pen(Color.Red, 1);

        public scopeXY()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Derives the plot rectangle as Resize does and starts the repaint timer. Example: a 182 x
        /// 166 box gives left 50, right 132, top 20, bottom 146, width 82 and height 126.
        /// </summary>
        private void scopeXY_Load(object sender, EventArgs e)
        {
            alwaysShow.Checked = true;

    		//获取图形窗口实际的宽度和高度
    		m_nPageWidth = scopeBox.Width;
    		m_nPageHeight = scopeBox.Height;

            //坐标系的宽度高度
            m_duPageWidth = m_nPageWidth - 2 * m_xDisLeft;
            m_duPageHeight = m_nPageHeight - 2 * m_yDisLeft;

            m_duPageLeft = m_xDisLeft;
            m_duPageBottom = m_nPageHeight - m_yDisLeft;
            m_duPageTop = m_yDisLeft;
            m_duPageRight = m_nPageWidth - m_xDisLeft;

            workTimer.Start();
            workTimer.Interval = 10;

            setString();
        }

        /// <summary>
        /// Only the window caption goes through the language manager; the context menu item keeps
        /// its designer text.
        /// </summary>
        private void setString()
        {
            string lang_str;

            lang_str = this.Text;
            GlobalVariables.g_LangManager.GetDlgContext(lang_str, ref lang_str);
            this.Text = lang_str;

        }

        /// <summary>
        /// Any negative value on any axis, Y included, gives m_x = 0 and a horizontally centred
        /// origin.
        /// </summary>
        private void countXY()
        {
            m_posData = moveTestControl.m_posData;

            if (m_posData.Count == 0)
            {
                m_x = 0;
                return;
            }
            else
            {
                m_x = 1;
                for (int i = 0; i < m_posData.Count; i++)
                {
                    if (m_posData[i] < 0)
                    {
                        m_x = 0;
                    }

                }
            }

        }
        /// <summary>
        /// Resets the shared GlobalVariables.m_XYcope flag to false when this window closes.
        /// </summary>
        private void scopeXY_FormClosed(object sender, FormClosedEventArgs e)
        {
            GlobalVariables.m_XYcope = false;
        }

        private void workTimer_Tick(object sender, EventArgs e)
        {
            scopeBox.Invalidate();
        }

        /// <summary>
        /// Runs on every invalidate, so origin, scale and axis selection are recomputed from the
        /// current shared data each frame.
        /// </summary>
        private void scopeBox_Paint(object sender, PaintEventArgs e)
        {
            countXY();

            Graphics g = e.Graphics;

            //确定绘图的坐标原点
            m_drawOrgPt.X = (float)m_duPageLeft;
            m_drawOrgPt.Y = (float)m_duPageBottom;

            // 将绘图原点设为坐标系的中间
            m_drawOrgPt.X = (float)((m_duPageLeft + m_duPageWidth / 2.0));
            m_drawOrgPt.Y = (float)((m_duPageBottom - m_duPageHeight / 2.0));

            // With no negative values the vertical axis moves to the left edge so the whole plot
            // width shows positive X; the horizontal axis stays at mid-height either way.
            if (m_x == 1)
            {
                m_drawOrgPt.X = (float)((m_duPageLeft));
            }
            //动态变化坐标系的刻度
            changeScale();
            // Drawing into a box-sized bitmap and copying it with one DrawImage call puts each
            // finished frame on screen at once; the edge pass runs first so the path lies over the
            // grid.
            using (Bitmap map1 = new Bitmap(m_nPageWidth, m_nPageHeight))
            using (Graphics g1 = Graphics.FromImage(map1))
            {
                drawEdgePic(g1, m_moveType);
                drawSampleLines(g1, m_moveType);
                g.DrawImage(map1, 0, 0);
            }

        }

        /// <summary>
        /// Both scales use the plot height and the same half-range, so one pulse spans equal pixels
        /// on X and Y. Example: plot height 126 and m_rangePos[1] 800, floored to 1000, give 126 /
        /// 2000 = 0.063 pixels per pulse.
        /// </summary>
        private void changeScale()
        {
            m_xScale = (float)(m_duPageHeight / (2 * Math.Max((double)moveTestControl.m_rangePos[1], m_rangePosMin))); // 图像与真实坐标的高度比例
            m_yScale = (float)(m_duPageHeight / (2 * Math.Max((double)moveTestControl.m_rangePos[1], m_rangePosMin)));
        }

        /// <summary>
        /// Draws the path as white segments between consecutive samples of the two selected axes.
        /// </summary>
        private void drawSampleLines(Graphics graphic, int moveType)
        {
        
            int i;
            // "5" picks absolute-move configuration rows and "7" relative-move rows, following
            // m_moveType 0 and 1.
            string cardType1 = "5";
            if (moveType == 1)
            {
                cardType1 = "7";
            }
            int[] axisSelected = new int[32];
            // For each 1-based axis number every row is scanned; a matching 运动轴选择 row with value 1
            // or 0 sets that axis's flag, later rows overriding earlier ones. 轴数 is parsed in
            // every row, so each row needs an integer there.
            for (i = 1; i <= m_totalAxisNum; i++)
            {           
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow row in m_table.Rows)
                    {
                        string cardType = row["配置类型"].ToString();
                        string configName = row["配置项"].ToString();
                        string configValue = row["配置值"].ToString();
                        string axis = row["轴数"].ToString();

                        int axisinput = int.Parse(axis);

                        if (cardType == cardType1 && configName == "运动轴选择" && axisinput == i)
                        {
                            if (configValue == "1")
                            {
                                axisSelected[i - 1] = 1;
                            }
                            if (configValue == "0")
                            {
                                axisSelected[i - 1] = 0;
                            }
                        }
                    }
                }
            }
            Pen p1 = new Pen(Color.White, 1);


            PointF posnPosn = new PointF();
            PointF pos1 = new PointF();
            PointF pos2 = new PointF();

            posnPosn = m_drawOrgPt;

            m_posData = moveTestControl.m_posData;

            int[] iAxis1 = new int[2];
            int j=0;
            double prevX=0;
            double prevY=0;
            double nextX=0;
            double nextY=0;
            // Takes the first two selected zero-based axis indices as X and Y; further selected
            // axes are ignored and a slot with no selected axis stays 0.
            for (int n = 0; n < m_totalAxisNum;n++ )
                 {
                    if (axisSelected[n] == 1)
                    {
                         if (j > 1)
                         {
                             break;
                         }
                         iAxis1[j] = n;
                         j++;
                    }
                }
            int x1Axis = iAxis1[0];
            int y1Axis = iAxis1[1];
            // Offsets from a sample's last index back to its X and Y values. Example: with 2 axes,
            // X axis 0 and Y axis 1, x1f is 2 and x1o is 1, so at i1 = 3 the next point is
            // m_posData[2], m_posData[3].
            int x1f = m_totalAxisNum - x1Axis;
            int x1o = m_totalAxisNum - y1Axis;
           // More than one sample's worth of values is needed before anything is drawn; the first
           // sample seeds the previous point.
           if (m_posData.Count > m_totalAxisNum)
                {
                    prevX = m_posData[x1Axis];
                    prevY = m_posData[y1Axis];
                }
                else
                {
                    return;
                }
                // Only the last index of each sample from the second one on triggers a segment, so
                // a trailing partial sample is never read.
                for (int i1 = 0; i1 < m_posData.Count; i1++)
                {
                    if (i1 >= m_totalAxisNum )
                    {
                        if (i1 % m_totalAxisNum == m_totalAxisNum - 1)
                        {
                            nextX = m_posData[i1 + 1 - x1f];
                            nextY = m_posData[i1 + 1 - x1o];

                            // Screen Y is the origin minus the scaled value because pixel rows
                            // grow downward, so larger values appear higher.
                            pos1.X = posnPosn.X + (float)prevX * m_xScale;
                            pos1.Y = (float)(posnPosn.Y - prevY * m_yScale);

                            pos2.X = posnPosn.X + (float)nextX * m_xScale;
                            pos2.Y = (float)(posnPosn.Y - nextY * m_yScale); 
                        
                            prevX = m_posData[i1 + 1 - x1f];
                            prevY = m_posData[i1 + 1 - x1o];
                            graphic.DrawLine(p1, pos1, pos2);
                        }
                    }
                 }

        }

        /// <summary>
        /// Draws the red axes through the origin, the axis labels, and dashed white grid lines with
        /// yellow value labels every 500 pulses, thinned so drawn lines are at least m_minDis
        /// pixels apart.
        /// </summary>
        private void drawEdgePic(Graphics graphic, int moveType)
        {
            //画图的坐标原点
            PointF pos = new PointF(0.0F, 0.0F);
            PointF posStart = new PointF(0.0F, 0.0F);
            PointF posEnd = new PointF(0.0F, 0.0F);

            pos = m_drawOrgPt;

            int i;
            // Repeats the axis selection of drawSampleLines so the labels name the same axes the
            // path uses.
            string cardType1 = "5";
            if (moveType == 1)
            {
                cardType1 = "7";
            }
            int[] axisSelected = new int[32];
            for (i = 1; i <= m_totalAxisNum; i++)
            {
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow row in m_table.Rows)
                    {
                        string cardType = row["配置类型"].ToString();
                        string configName = row["配置项"].ToString();
                        string configValue = row["配置值"].ToString();
                        string axis = row["轴数"].ToString();

                        int axisinput = int.Parse(axis);

                        if (cardType == cardType1 && configName == "运动轴选择" && axisinput == i)
                        {
                            if (configValue == "1")
                            {
                                axisSelected[i - 1] = 1;
                            }
                            if (configValue == "0")
                            {
                                axisSelected[i - 1] = 0;
                            }
                        }
                    }
                }
            }
            double xScale1 = 50;
            double yScale1 = 50;

             //画图的X刻度和Y刻度
            posStart = m_drawOrgPt;
            posEnd = m_drawOrgPt;
            int scale1 = 0;
            double xPosn = posStart.X;
            double yPosn = posStart.Y;

            Font f1 = new Font("宋体", 9);
            SolidBrush b1 = new SolidBrush(Color.White);
            SolidBrush b2 = new SolidBrush(Color.Yellow);
            Pen sPen1 = new Pen(Color.White, 1);
            float[] dashValues = { 2, 3 };
            sPen1.DashPattern = dashValues;

            graphic.SmoothingMode = SmoothingMode.AntiAlias;

            float x = 0f;
            float y = 0f;
            // These first axis lines are overdrawn by the grid and drawn again at the end.
            graphic.DrawLine(mypen, new PointF(pos.X, (float)m_duPageBottom - y), new PointF(pos.X, (float)m_duPageTop - y));
            graphic.DrawLine(mypen, new PointF((float)m_duPageLeft - x, pos.Y), new PointF((float)m_duPageRight - x, pos.Y));
            double xRange = 500;
            double yRange = 500;
            int[] iAxis = new int[2];

           int j = 0; 
           for (int i1 = 0; i1 < m_totalAxisNum; i1++)
            {

                if (axisSelected[i1] == 1)
                 {
                     if (j > 1)
                     {
                         break;
                     }
                     iAxis[j] = i1;
                     j++;
                 }        
            }
           int xAxis = iAxis[0];
           int yAxis = iAxis[1];

            //写自己控制卡设置的速度单位、时间单位、位置单位
            graphic.DrawString("pulse #" + xAxis.ToString(), f1, b1, (float)m_duPageRight + 10.0F - x - 30.0F, (float)pos.Y - 15);
            
            xRange = 500;
            // Pixels covered by one 500-pulse step, e.g. 500 × 0.063 = 31.5; the Y step uses the
            // same scale.
            xScale1 = xRange * m_xScale;

             //写自己控制卡设置的速度单位、时间单位、位置单位
            graphic.DrawString("pulse #" + yAxis.ToString(), f1, b1, (float)pos.X - 50, 5 - y);
             
            yRange = 500;
            yScale1 = yRange * m_yScale;

            double minDis = 0.0;
            scale1 = 0;
            xPosn = pos.X;
            yPosn = pos.Y;

            posStart.Y = (float)m_duPageBottom - y;
            posEnd.Y = (float)m_duPageTop - y;

            // minDis starts at m_minDis so the origin line is always drawn; it then adds one step
            // per iteration and a line is drawn once 50 or more pixels have built up. Example:
            // with 31.5-pixel steps, 500 is skipped (31.5) and 1000 is drawn (63).
            minDis = m_minDis;
            while (xPosn <= m_duPageRight - x)
            {
                posStart.X = (float)xPosn;
                posEnd.X = posStart.X;

                if (minDis >= m_minDis)
                {
                    graphic.DrawLine(sPen1, posStart, posEnd);
                    string sStr = (scale1 * xRange).ToString();

                    if (scale1 == 0)
                        graphic.DrawString(sStr, f1, b2, posStart.X - 10, pos.Y + 5);
                    else
                        graphic.DrawString(sStr, f1, b2, posStart.X - 20, pos.Y + 5);
                   
                    minDis = 0;
                }

                xPosn = xPosn + xScale1;
                minDis = minDis + xScale1;
                scale1++;
            }

            scale1 = 0;
            xPosn = pos.X;
            yPosn = pos.Y;

            posStart.Y = (float)m_duPageBottom - y;
            posEnd.Y = (float)m_duPageTop - y;

            minDis = m_minDis;

            // Walks left from the origin with a falling step count, so labels there are negative;
            // the origin line is drawn again here.
            while (xPosn >= m_duPageLeft - x)
            {
                posStart.X = (float)xPosn;
                posEnd.X = posStart.X;

                if (minDis >= m_minDis)
                {
                    graphic.DrawLine(sPen1, posStart, posEnd);
                    string sStr = (scale1 * xRange).ToString();
                    if (scale1 == 0)
                        graphic.DrawString(sStr, f1, b2, posStart.X - 10, pos.Y + 5);
                    else
                        graphic.DrawString(sStr, f1, b2, posStart.X - 20, pos.Y + 5);
                   
                    minDis = 0;
                }

                xPosn = xPosn - xScale1;
                minDis = minDis + xScale1;
                scale1--;
            }
            scale1 = 0;
            xPosn = pos.X;
            yPosn = pos.Y;

            posStart.X = (float)m_duPageLeft - x;
            posEnd.X = (float)m_duPageRight - x;

            minDis = m_minDis;

            // Walks up with rising labels, matching the flipped Y of the path. Step 0 is skipped
            // without resetting minDis, so the first line is always drawn: 50 + 31.5 = 81.5.
            while (yPosn >= m_duPageTop - y)
            {
                posStart.Y = (float)yPosn;
                posEnd.Y = posStart.Y;

                if (scale1 != 0 && minDis >= m_minDis)
                {
                    graphic.DrawLine(sPen1, posStart, posEnd);
                    string sStr = Convert.ToInt32(scale1 * yRange).ToString();
                    graphic.DrawString(sStr, f1, b2, pos.X - 40, posStart.Y);
                    minDis = 0;
                }

                yPosn = yPosn - yScale1;
                minDis = minDis + yScale1;
                scale1++;
            }

            scale1 = 0;
            xPosn = pos.X;
            yPosn = pos.Y;

            posStart.X = (float)m_duPageLeft - x;
            posEnd.X = (float)m_duPageRight - x;

            minDis = m_minDis;

            // Walks down from the origin with negative labels, thinned the same way.
            while (yPosn <= m_duPageBottom - y)
            {
                posStart.Y = (float)yPosn;
                posEnd.Y = posStart.Y;

                if (scale1 != 0 && minDis >= m_minDis)
                {
                    graphic.DrawLine(sPen1, posStart, posEnd);
                    string sStr = Convert.ToInt32(scale1 * yRange).ToString();
                    graphic.DrawString(sStr, f1, b2, pos.X - 40, posStart.Y);
                    minDis = 0;
                }

                yPosn = yPosn + yScale1;
                minDis = minDis + yScale1;
                scale1--;
            }
            // Drawing the axes last keeps them on top of the dashed grid lines.
            graphic.DrawLine(mypen, new PointF(pos.X, (float)m_duPageBottom - y), new PointF(pos.X, (float)m_duPageTop - y));
            graphic.DrawLine(mypen, new PointF((float)m_duPageLeft - x, pos.Y), new PointF((float)m_duPageRight - x, pos.Y));
        }

        /// <summary>
        /// Recomputes the same geometry as Load for the new box size and requests a repaint; the
        /// scale follows on the next paint through changeScale.
        /// </summary>
        private void scopeBox_Resize(object sender, EventArgs e)
        {
            // 获取图形窗口实际的宽度和高度
            m_nPageWidth = scopeBox.Width;
            m_nPageHeight = scopeBox.Height;

            //坐标系的宽度高度
            m_duPageWidth = m_nPageWidth - 2 * m_xDisLeft;
            m_duPageHeight = m_nPageHeight - 2 * m_yDisLeft;

            m_duPageLeft = m_xDisLeft;
            m_duPageBottom = m_nPageHeight - m_yDisLeft;
            m_duPageTop = m_yDisLeft;
            m_duPageRight = m_nPageWidth - m_xDisLeft;

            scopeBox.Invalidate();
        }

        /// <summary>
        /// The check mark is toggled here by hand and TopMost set to match; the designer starts it
        /// checked and Load checks it again.
        /// </summary>
        private void alwaysShow_Click(object sender, EventArgs e)
        {
            alwaysShow.Checked = !alwaysShow.Checked;
            if (alwaysShow.Checked)
                TopMost = true;
            else
                TopMost = false;
        }

    }
}
