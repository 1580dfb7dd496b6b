/*
 * Shows a live acceleration-versus-time plot for up to eight axes in a black picture box. A 10 ms
 * timer invalidates the box. Each Paint then rebuilds the acceleration list from the speed and
 * time samples held in moveTestControl, rescales both axes from the largest times and
 * accelerations recorded so far, and draws a grid, the axes and one coloured polyline per axis
 * into an off-screen bitmap before copying it to the screen. Samples are interleaved by axis, so
 * sample i belongs to axis i modulo m_totalAxisNum. Load and Resize set the page geometry that
 * painting relies on, and which axes are drawn is read from the shared configuration table.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace FenroFen
{
    /// <summary>
    /// Window that owns the plot state; all drawing happens inside the scopeBox Paint handler.
    /// </summary>
    public class scopeAT : System.Windows.Forms.Form
    {
        /// <summary>
        /// Taken once, when the form is constructed, from whichever table mainForm.m_curindex
        /// selects at that moment; changing the current index later does not change which table
        /// this window reads.
        /// </summary>
        System.Data.DataTable m_table = FenroFen.mainForm.m_tableList[mainForm.m_curindex];
        
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// Number of axes whose samples are interleaved in the shared speed and time lists;
        /// countAcc and drawSampleLines both split samples with i % m_totalAxisNum, and only
        /// remainders 0 to 7 are computed or drawn.
        /// </summary>
        public int m_totalAxisNum = 2;

        private System.Windows.Forms.PictureBox scopeBox;
        private System.Windows.Forms.Timer workTimer;
        private System.Windows.Forms.ContextMenuStrip rightClickMenu;
        private System.Windows.Forms.ToolStripMenuItem alwaysShow;

        float m_yScale = 1.0f;                     //物理坐标系单位到窗体坐标系单位的变换倍率Y方向
        float m_xScale = 1.0f;                     //物理坐标系单位到窗体坐标系单位的变换倍率X方向
        /// <summary>
        /// Legend scale, set by changeScale to the usable width divided by 500; drawSampleLines
        /// multiplies the legend font size and row spacing by it.
        /// </summary>
        float m_mScale = 1.0f;
        /// <summary>
        /// Minimum pixel gap between drawn grid lines; drawEdgePic skips grid steps until the
        /// accumulated spacing reaches it.
        /// </summary>
        double m_minDis = 50;
        /// <summary>
        /// Samples whose time is at or below this value still produce acceleration points, but they
        /// do not change m_rangeAcc.
        /// </summary>
        public double m_sampDis = 50;
        /// <summary>
        /// changeScale maps the larger of this and moveTestControl.m_rangeTime[1] to the full
        /// width, so a short run cannot shrink the time span below 500.
        /// </summary>
        public double m_rangeTimeMin = 500;
        /// <summary>
        /// changeScale uses the larger of this and m_rangeAcc[1] for the vertical span, so the plot
        /// never zooms in past plus or minus 1000.
        /// </summary>
        public double m_rangeAccMin = 1000;

        /// <summary>
        /// scopeBox_Paint places it at the left margin and the vertical middle; every grid line and
        /// curve point is positioned relative to it.
        /// </summary>
        System.Drawing.PointF m_drawOrgPt = new System.Drawing.PointF(0, 0);   //画图时的坐标原点相对于本窗体左上角客户区的位置

        /// <summary>
        /// 左右边距
        /// </summary>
        int m_xDisLeft = 50;
        /// <summary>
        /// 上下边距
        /// </summary>
        int m_yDisLeft = 20;

        /// <summary>
        /// 页面宽度
        /// </summary>
        int m_nPageWidth;
        /// <summary>
        /// 页面高度
        /// </summary>
        int m_nPageHeight;
        double m_duPageWidth;              //图形显示区域用户坐标系宽度
        double m_duPageHeight;             //图形显示区域用户坐标系高度
        double m_duPageLeft;               //图形显示左侧用户坐标系的值
        double m_duPageBottom;             //图形显示下侧用户坐标系的值
        double m_duPageTop;                //图形显示上侧用户坐标系的值
        double m_duPageRight;              //图形显示右侧用户坐标系的值

        /// <summary>
        /// Static, so the tracked range is shared by every instance and kept across paints and
        /// reopenings. Index 0 only ever falls and index 1 only ever rises from the starting 1000,
        /// because countAcc folds each new absolute acceleration in with Math.Min and Math.Max and
        /// nothing here resets them.
        /// </summary>
        public static double[] m_rangeAcc = new double[] { 1000, 1000 };

        /// <summary>
        /// After countAcc runs, m_speedData and m_timeData refer to the same list objects as
        /// moveTestControl's fields, so reads here see that code's latest samples. m_accData is
        /// filled here and holds one entry per speed sample.
        /// </summary>
        List<double> m_speedData = new List<double>();
        List<double> m_accData = new List<double>();
        List<double> m_timeData = new List<double>();

        /// <summary>
        /// Solid red pen for the two main axes, which are drawn both before and after the dashed
        /// grid.
        /// </summary>
        System.Drawing.Pen mypen = new System.Drawing.Pen(System.Drawing.Color.Red, 1.0f);

        /// <summary>
        /// 构造函数
        /// </summary>
        public scopeAT()
        {
            
            // Only builds the designer controls; the page geometry and the timer are set up later
            // in scopeAT_Load.
            InitializeComponent();
            
        }

        public string m_cardType;     //当前使用的卡
        public int m_cardNo;
        /// <summary>
        /// Compared with MoveStyle.JogType in drawSampleLines to choose which configuration type's
        /// axis selection is read.
        /// </summary>
        public int m_moveType;


        
        /// <summary>
        /// Rebuilds m_accData from scratch on every call by differentiating each axis's speed
        /// against that axis's own time, keeping the same interleaved order. It also widens
        /// m_rangeAcc with values whose time exceeds m_sampDis, and changeScale then uses that
        /// range for the vertical scale. m_timeData must be at least as long as m_speedData, since
        /// both are indexed by the same i.
        /// </summary>
        private void countAcc()
        {
            m_accData.Clear();

            m_speedData = moveTestControl.m_speedData;
            m_timeData = moveTestControl.m_timeData;

            // Per-axis previous time, speed and acceleration. All start at zero, so each axis's
            // first difference is taken from time 0 and speed 0.
            double[] timeNow = new double[m_totalAxisNum];
            double[] speedNow = new double[m_totalAxisNum];
            double[] accNow = new double[m_totalAxisNum];

            for (int i = 0; i < (int)m_totalAxisNum; i++)
            {
                timeNow[i] = 0;
                speedNow[i] = 0;
                accNow[i] = 0;
            }
            
            double accTemp = 0;
            double speedTemp = 0;
            double T = 0;
            double deltaT = 0;
            // Differences over less than 1 time unit are not divided; the axis repeats its
            // previous acceleration instead, which also avoids dividing by zero when two samples
            // share a timestamp.
            double Tmin = 1;
            for (int i = 0; i < m_speedData.Count; i++)
            {
                speedTemp = m_speedData[i];
                T = m_timeData[i];
                // Samples alternate by axis: with two axes, even i belongs to axis 0 and odd i to
                // axis 1.
                int index = i % (int)m_totalAxisNum;
                switch (index)
                {
                    case 0:
                        {
                            deltaT = T - timeNow[index];
                            if (deltaT < Tmin)
                            {
                                accTemp = accNow[index];
                            }
                            else
                            {
                                // Time is in milliseconds per the axis label, so the factor 1000
                                // gives the change per second. Example: speed 0 at t=0 followed by
                                // speed 200 at t=10 gives 1000*200/10 = 20000. Only the upper side
                                // is clamped, to 1000000; large negative values pass through
                                // unchanged.
                                accTemp = 1000 * (speedTemp - speedNow[index]) / (T - timeNow[index]);
                                if (accTemp > 1000000) accTemp = 1000000;
                            }
                            // The time and speed are stored even when the previous acceleration
                            // was reused, so the next difference starts from this sample.
                            accNow[index] = accTemp;
                            timeNow[index] = T;
                            speedNow[index] = speedTemp;
                        }
                        break;
                    // Cases 1 to 7 repeat case 0 for their own axis slot, so a change to the
                    // formula or the clamp has to be made in all eight.
                    case 1:
                        {
                            deltaT = T - timeNow[index];
                            if (deltaT < Tmin)
                            {
                                accTemp = accNow[index];
                            }
                            else
                            {
                                accTemp = 1000 * (speedTemp - speedNow[index]) / (T - timeNow[index]);
                                if (accTemp > 1000000) accTemp = 1000000;
                            }
                            accNow[index] = accTemp;
                            timeNow[index] = T;
                            speedNow[index] = speedTemp;
                        }
                        break;
                    case 2:
                        {
                            deltaT = T - timeNow[index];
                            if (deltaT < Tmin)
                            {
                                accTemp = accNow[index];
                            }
                            else
                            {
                                accTemp = 1000 * (speedTemp - speedNow[index]) / (T - timeNow[index]);
                                if (accTemp > 1000000) accTemp = 1000000;
                            }
                            accNow[index] = accTemp;
                            timeNow[index] = T;
                            speedNow[index] = speedTemp;
                        }
                        break;
                    case 3:
                        {
                            deltaT = T - timeNow[index];
                            if (deltaT < Tmin)
                            {
                                accTemp = accNow[index];
                            }
                            else
                            {
                                accTemp = 1000 * (speedTemp - speedNow[index]) / (T - timeNow[index]);
                                if (accTemp > 1000000) accTemp = 1000000;
                            }
                            accNow[index] = accTemp;
                            timeNow[index] = T;
                            speedNow[index] = speedTemp;
                        }
                        break;
                    case 4:
                        {
                            deltaT = T - timeNow[index];
                            if (deltaT < Tmin)
                            {
                                accTemp = accNow[index];
                            }
                            else
                            {
                                accTemp = 1000 * (speedTemp - speedNow[index]) / (T - timeNow[index]);
                                if (accTemp > 1000000) accTemp = 1000000;
                            }
                            accNow[index] = accTemp;
                            timeNow[index] = T;
                            speedNow[index] = speedTemp;
                        }
                        break;
                    case 5:
                        {
                            deltaT = T - timeNow[index];
                            if (deltaT < Tmin)
                            {
                                accTemp = accNow[index];
                            }
                            else
                            {
                                accTemp = 1000 * (speedTemp - speedNow[index]) / (T - timeNow[index]);
                                if (accTemp > 1000000) accTemp = 1000000;
                            }
                            accNow[index] = accTemp;
                            timeNow[index] = T;
                            speedNow[index] = speedTemp;
                        }
                        break;
                    case 6:
                        {
                            deltaT = T - timeNow[index];
                            if (deltaT < Tmin)
                            {
                                accTemp = accNow[index];
                            }
                            else
                            {
                                accTemp = 1000 * (speedTemp - speedNow[index]) / (T - timeNow[index]);
                                if (accTemp > 1000000) accTemp = 1000000;
                            }
                            accNow[index] = accTemp;
                            timeNow[index] = T;
                            speedNow[index] = speedTemp;
                        }
                        break;
                    case 7:
                        {
                            deltaT = T - timeNow[index];
                            if (deltaT < Tmin)
                            {
                                accTemp = accNow[index];
                            }
                            else
                            {
                                accTemp = 1000 * (speedTemp - speedNow[index]) / (T - timeNow[index]);
                                if (accTemp > 1000000) accTemp = 1000000;
                            }
                            accNow[index] = accTemp;
                            timeNow[index] = T;
                            speedNow[index] = speedTemp;
                        }
                        break;
                    // For remainders 8 and above nothing is computed, so accTemp keeps the
                    // previous sample's value and that value is appended for this sample.
                    case 8:
                        break;
                    case 9:
                        break;
                    case 10:
                        break;
                    case 11:
                        break;
                    case 12:
                        break;
                    case 13:
                        break;
                    case 14:
                        break;
                    case 15:
                        break;
                    default:
                        //有八个轴以上就无法显示
                        break;
                }
                // Absolute values are compared, so a deceleration of -30000 raises m_rangeAcc[1]
                // to 30000 just as +30000 would.
                if (T > m_sampDis)
                {
                    m_rangeAcc[0] = Math.Min(m_rangeAcc[0], Math.Abs(accTemp));
                    m_rangeAcc[1] = Math.Max(m_rangeAcc[1], Math.Abs(accTemp));
                }

                // Appended whichever branch ran, which keeps m_accData index-aligned with
                // m_timeData for drawSampleLines.
                m_accData.Add(accTemp);
            }
        }
        
        /// <summary>
        /// Runs on every invalidation, from each timer tick and each resize. It recomputes
        /// accelerations and scales before drawing, so the plot reflects the current contents of
        /// the shared lists.
        /// </summary>
        private void scopeBox_Paint(object sender, System.Windows.Forms.PaintEventArgs e)
        {
            countAcc();

            Graphics g = e.Graphics;


            // Origin X sits on the left margin. The Y set here is overwritten just below by the
            // vertical middle, which leaves room for negative accelerations under the time axis.
            // Example: a 166-pixel-high box has bottom 146 and usable height 126, giving origin Y
            // = 146 - 63 = 83.
            m_drawOrgPt.X = (float)m_duPageLeft;
            m_drawOrgPt.Y = (float)m_duPageBottom;

            m_drawOrgPt.Y = (float)(m_duPageBottom - m_duPageHeight / 2);

            // Must come after countAcc, because the vertical scale reads m_rangeAcc as just
            // updated, and before drawing, which uses the new scales.
            changeScale();

            // Drawing goes to an off-screen bitmap of the whole box, which is copied with one
            // DrawImage call so the grid and curves appear together. Bitmap needs a positive width
            // and height; the Load and Resize handlers take both from the box size.
            using (Bitmap back = new Bitmap(m_nPageWidth, m_nPageHeight))
            using (Graphics backGraph = Graphics.FromImage(back))
            {
                // The grid is drawn first and the curves second, so the curves lie over the grid.
                drawEdgePic(backGraph);//绘画边框  
                drawSampleLines(backGraph, m_moveType);//绘画样值波形
                g.DrawImage(back, 0, 0);
            }

         }

        /// <summary>
        /// 绘制边框
        /// </summary>
        /// <param name="graphic"></param>
        private void drawEdgePic(Graphics graphic)
        {
            // Draws the red axes, their unit labels and a dashed white grid with yellow value
            // labels every 500 units, stepping outward from the origin to the right, left, up and
            // down. Each loop adds the step length to dis and draws a line only once dis reaches
            // m_minDis, so dense grids thin out. Example: a 20-pixel step draws lines at steps 0,
            // 3, 6 and so on, labelled 0, 1500, 3000.
            double xLen = 50;
            double yLen = 50;
            System.Drawing.PointF xOrig = new System.Drawing.PointF();
            xOrig = m_drawOrgPt;

            System.Drawing.PointF pBegin = new System.Drawing.PointF();
            System.Drawing.PointF pEnd = new System.Drawing.PointF();

            int i = 0;
            double xValue = 0f;
            double yValue = 0f;

            String strNum = "0";
            System.Drawing.Font textFont = new System.Drawing.Font("宋体", 9);
            System.Drawing.SolidBrush whiteBrush = new System.Drawing.SolidBrush(System.Drawing.Color.White);
            System.Drawing.SolidBrush yelloBrush = new System.Drawing.SolidBrush(System.Drawing.Color.Yellow);
            System.Drawing.Pen mydashpen = new System.Drawing.Pen(System.Drawing.Color.White, 1.0f);
            float[] dashValues = { 2, 3 };
            mydashpen.DashPattern = dashValues;

            graphic.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;

            //绘图
            float m_recentX;
            // Both stay 0, so the subtractions below leave the page edges unshifted.
            float m_recentY;
            m_recentX = 0;
            m_recentY = 0;

            // The axes are drawn here and again at the end of the method.
            graphic.DrawLine(mypen, new PointF(xOrig.X, (float)(m_duPageBottom - m_recentY)), new PointF(xOrig.X, (float)(m_duPageTop - m_recentY)));
            graphic.DrawLine(mypen, new PointF((float)(m_duPageLeft - m_recentX), xOrig.Y), new PointF((float)(m_duPageRight - m_recentX), xOrig.Y));

            int m_horiRange = 500;
            int m_vertiRange = 500;

            graphic.DrawString("T/ms", textFont, whiteBrush, (float)(m_duPageRight + 20 - m_recentX), (float)(xOrig.Y + 5));


            m_horiRange = 500;
            // Pixel length of 500 time units. Example: usable width 400 and a time range of 2000
            // give m_xScale 0.2, so grid lines are 100 pixels apart.
            xLen = m_horiRange * m_xScale;

            graphic.DrawString("pulse/s^2", textFont, whiteBrush, 1, (float)(5 - m_recentY));


            m_vertiRange = 500;
            // Pixel length of 500 acceleration units. With the starting range of 1000 and usable
            // height 126, m_yScale is 0.063 and yLen is about 31.5 pixels.
            yLen = m_vertiRange * m_yScale;


            //绘横坐标，画不超过竖轴的
            double dis = 0;
            i = 0;
            xValue = xOrig.X;
            yValue = xOrig.Y;


            pBegin.Y = (float)(m_duPageBottom - m_recentY);
            pEnd.Y = (float)(m_duPageTop - m_recentY);


            // Starting dis at m_minDis makes sure the first line, at the origin, is drawn.
            dis = m_minDis;
            while (xValue <= (float)(m_duPageRight - m_recentX))
            {
                pBegin.X = (float)xValue;
                pEnd.X = pBegin.X;

                if (dis >= m_minDis)
                {
                    graphic.DrawLine(mydashpen, pBegin, pEnd);

                    // Label 0 is placed 10 pixels left of its line, and other labels 20 pixels
                    // left.
                    if (i == 0)
                    {
                        strNum = ((int)(i * m_horiRange)).ToString();
                        graphic.DrawString(strNum, textFont, yelloBrush, pBegin.X - 10f, (float)xOrig.Y + 5f);

                    }
                    else
                    {
                        strNum = (i * m_horiRange).ToString();

                        graphic.DrawString(strNum, textFont, yelloBrush, pBegin.X - 20f, (float)xOrig.Y + 5f);

                    }
                    dis = 0;
                }


                xValue = xValue + xLen;
                dis = dis + xLen;
                i = i + 1;
            }


            //绘制横坐标轴左侧标注
            i = 0;
            xValue = xOrig.X;
            yValue = xOrig.Y;

            pBegin.Y = (float)(m_duPageBottom - m_recentY);
            pEnd.Y = (float)(m_duPageTop - m_recentY);


            dis = m_minDis;
            // The origin sits exactly on the left margin, so this leftward loop normally only
            // redraws the origin line and its 0 label before xValue passes the margin. If the
            // origin moved right, its labels would be negative multiples of 500.
            while (xValue >= (float)(m_duPageLeft - m_recentX))
            {
                pBegin.X = (float)xValue;
                pEnd.X = pBegin.X;

                if (dis >= m_minDis)
                {
                    graphic.DrawLine(mydashpen, pBegin, pEnd);

                    strNum = ((int)(i * m_horiRange)).ToString();
                    if (i == 0)
                    {

                        graphic.DrawString(strNum, textFont, yelloBrush, pBegin.X - 10f, (float)xOrig.Y + 5f);
                    }
                    else
                    {

                        graphic.DrawString(strNum, textFont, yelloBrush, pBegin.X - 20f, (float)xOrig.Y + 5f);
                    }
                    dis = 0;
                }
                xValue = xValue - xLen;
                dis = dis + xLen;
                i = i - 1;
            }

            //绘制纵坐标轴
            i = 0;
            xValue = xOrig.X;
            yValue = xOrig.Y;

            pBegin.X = (float)(m_duPageLeft - m_recentX);
            pEnd.X = (float)(m_duPageRight - m_recentX);

            dis = m_minDis;
            // Goes upward from the origin. The i == 0 step is skipped so a dashed line does not
            // cover the time axis, but dis is not reset there. Example: with yLen 31.5 the first
            // step reaches dis 81.5 and is labelled 500, and the next is skipped at dis 31.5.
            while (yValue >= (float)(m_duPageTop - m_recentY))
            {



                pBegin.Y = (float)yValue;
                pEnd.Y = pBegin.Y;

                if (i != 0 && dis >= m_minDis)
                {
                    graphic.DrawLine(mydashpen, pBegin, pEnd);

                    int AxisNum = Convert.ToInt32(i * m_vertiRange);
                    strNum = AxisNum.ToString();









                    // Value labels sit 40 pixels left of the vertical axis, inside the 50-pixel
                    // left margin.
                    graphic.DrawString(strNum, textFont, yelloBrush, xOrig.X - 40f, pBegin.Y);
                    dis = 0;

                }
                yValue = yValue - yLen;
                dis = dis + yLen;
                i = i + 1;
            }

            //绘制纵坐标轴下侧标注
            i = 0;
            xValue = xOrig.X;
            yValue = xOrig.Y;

            pBegin.X = (float)(m_duPageLeft - m_recentX);
            pEnd.X = (float)(m_duPageRight - m_recentX);

            dis = m_minDis;
            // Goes downward from the origin, with i counting down so labels read -500, -1000 and
            // so on.
            while (yValue <= (float)(m_duPageBottom - m_recentY))
            {



                pBegin.Y = (float)yValue;
                pEnd.Y = pBegin.Y;


                if (i != 0 && dis >= m_minDis)
                {
                    graphic.DrawLine(mydashpen, pBegin, pEnd);

                    strNum = (Convert.ToInt32(i * m_vertiRange)).ToString();




                    graphic.DrawString(strNum, textFont, yelloBrush, xOrig.X - 40f, pBegin.Y);
                    dis = 0;

                }
                yValue = yValue + yLen;
                dis = dis + yLen;
                i = i - 1;
            }


            // Redrawn last so the solid axes lie on top of any dashed grid line that crossed them.
            graphic.DrawLine(mypen, new PointF(xOrig.X, (float)(m_duPageBottom - m_recentY)), new PointF(xOrig.X, (float)(m_duPageTop - m_recentY)));
            graphic.DrawLine(mypen, new PointF((float)(m_duPageLeft - m_recentX), xOrig.Y), new PointF((float)(m_duPageRight - m_recentX), xOrig.Y));



        }


        /// <summary>
        /// 绘制曲线图
        /// </summary>
        /// <param name="graphic"></param>
        private void drawSampleLines(Graphics graphic, int moveType)
        {
            // Builds a per-axis enable flag from the configuration table and draws a coloured
            // legend entry "#n" at the top right for each of the first eight axes. It then draws
            // each enabled axis's acceleration curve as straight segments in the same colour
            // order. It relies on countAcc and changeScale having already run in the same paint.
            int AxisIndex;

            //读取参数表中的关键轴状态
            string list_id = "5";
            // Axis enable rows are looked up under configuration type "5", or "7" when the move
            // type is JogType.
            if (moveType == (int)MoveStyle.JogType)
            {
                list_id = "7";
            }

            int[] iscmd = new int[32];
            // Axis numbers in the table are 1-based while iscmd is 0-based, hence AxisIndex - 1.
            // Every pass rescans all rows. A value other than "1" or "0", or no matching row,
            // leaves the flag at its default 0, and the axis is not drawn. int.Parse on the axis
            // column throws if any row holds a non-numeric value, including rows that would not
            // match.
            for (AxisIndex = 1; AxisIndex <= m_totalAxisNum; AxisIndex++)
            {
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow row in m_table.Rows)
                    {
                        string ltype = row["配置类型"].ToString();
                        string litem = row["配置项"].ToString();
                        string laxis = row["轴数"].ToString();
                        string lvalue = row["配置值"].ToString();
                        int t_axisIndex = int.Parse(laxis);
                        if (ltype == list_id && litem == "运动轴选择" && t_axisIndex == AxisIndex)
                        {
                            if (lvalue == "1")
                            {
                                iscmd[AxisIndex - 1] = 1;
                            }
                            else if (lvalue == "0")
                            {
                                iscmd[AxisIndex - 1] = 0;
                            }
                        }
                    }
                }


            }




            double[] timeNow = new double[m_totalAxisNum];
            double[] timeOld = new double[m_totalAxisNum];
            double[] timeRecent0 = new double[m_totalAxisNum];
            double[] timeRecent1 = new double[m_totalAxisNum];
            double[] acclNow = new double[m_totalAxisNum];
            double[] accLOld = new double[m_totalAxisNum];
            double[] accLRecent0 = new double[m_totalAxisNum];
            double[] accLRecent1 = new double[m_totalAxisNum];

            for (int i = 0; i < (int)m_totalAxisNum; i++)
            {
                timeNow[i] = 0;
                timeOld[i] = 0;
                timeRecent0[i] = 0;
                timeRecent1[i] = 0;
                acclNow[i] = 0;
                accLOld[i] = 0;
                accLRecent0[i] = 0;
                accLRecent1[i] = 0;
            }


            Pen pen0 = new Pen(Color.White, 1);
            Pen pen1 = new Pen(Color.Green, 1);
            Pen pen2 = new Pen(Color.Blue, 1);
            Pen pen3 = new Pen(Color.Red, 1);
            Pen pen4 = new Pen(Color.Orange, 1);
            Pen pen5 = new Pen(Color.Violet, 1);
            Pen pen6 = new Pen(Color.Brown, 1);
            Pen pen7 = new Pen(Color.SkyBlue, 1);
            // The legend column starts m_xDisLeft pixels in from the right edge of the box, inside
            // the right margin.
            int nWidth = scopeBox.Width;
            int nLeft = nWidth - m_xDisLeft;
            int nTop = 4;
            int nNum = 15;
            String strNum = "0";
            SolidBrush mybrush = new SolidBrush(Color.White);
            int fontSize = 10;
            // The legend font and row spacing grow with m_mScale but never drop below 10 and 15.
            // Example: usable width 1000 gives m_mScale 2, a size-20 font and rows 30 pixels
            // apart; width 82 gives m_mScale about 0.16, so the minimums apply.
            if (fontSize * m_mScale < 10)
            {
                fontSize = 10;
                nNum = 15;
            }
            else
            {
                fontSize = (int)(fontSize * m_mScale);
                nNum = (int)(15 * m_mScale);
            }
            Font numFont = new Font("宋体", (float)fontSize);

            // Legend entries are drawn for each axis up to eight, enabled or not, and their
            // colours match pen0 to pen7 below.
            for (int j = 0; j < (int)m_totalAxisNum; j++)
            {
                strNum = "#" + j.ToString();
                switch (j)
                {
                    case 0:
                        mybrush.Color = Color.White;
                        break;
                    case 1:
                        mybrush.Color = Color.Green;
                        break;
                    case 2:
                        mybrush.Color = Color.Blue;
                        break;
                    case 3:
                        mybrush.Color = Color.Red;
                        break;
                    case 4:
                        mybrush.Color = Color.Orange;
                        break;
                    case 5:
                        mybrush.Color = Color.Violet;
                        break;
                    case 6:
                        mybrush.Color = Color.Brown;
                        break;
                    case 7:
                        mybrush.Color = Color.SkyBlue;
                        break;
                    default:
                        continue;
                }
                graphic.DrawString(strNum, numFont, mybrush, nLeft, nTop + j * nNum);
            }




            System.Drawing.PointF pOld = new System.Drawing.PointF();
            System.Drawing.PointF pNow = new System.Drawing.PointF();
            System.Drawing.PointF pt0 = new System.Drawing.PointF();


            // Curve points use the same origin as the grid, and positive acceleration goes upward
            // because screen Y grows downward.
            pOld = m_drawOrgPt;


            // A segment is drawn only when an axis's time has moved more than 5 units past its
            // last plotted point, which thins out dense samples; skipped samples are not drawn at
            // all. Each axis's first segment starts at the origin, at time 0 and acceleration 0.
            int dis = 5;
            for (int i = 0; i < m_accData.Count; i++)
            {

                int index = i % (int)m_totalAxisNum;
                switch (index)
                {
                    case 0:
                        {

                            timeNow[index] = m_timeData[i];
                            accLOld[index] = m_accData[i];
                            // pt0 is the axis's last plotted point and pNow is the current sample.
                            // Example: origin (50, 83), time 100, acceleration 1000, m_xScale 0.2
                            // and m_yScale 0.063 put pNow at (70, 20).
                            pt0.X = (float)(pOld.X + timeRecent0[index] * m_xScale);
                            pt0.Y = (float)(pOld.Y - accLRecent0[index] * m_yScale);
                            pNow.X = (float)(pOld.X + timeNow[index] * m_xScale);
                            pNow.Y = (float)(pOld.Y - accLOld[index] * m_yScale);

                            // The last plotted point advances even when the axis is disabled, so
                            // enabling an axis changes only whether its segments are drawn.
                            if (timeNow[index] - timeRecent0[index] > dis)
                            {
                                timeRecent0[index] = m_timeData[i];
                                accLRecent0[index] = m_accData[i];
                                if (iscmd[index] == 1) graphic.DrawLine(pen0, pt0, pNow);

                            }


                        }
                        break;
                    // Cases 1 to 7 repeat case 0 with their own pen; remainders 8 and above are
                    // not drawn.
                    case 1:
                        {

                            timeNow[index] = m_timeData[i];
                            accLOld[index] = m_accData[i];
                            pt0.X = (float)(pOld.X + timeRecent0[index] * m_xScale);
                            pt0.Y = (float)(pOld.Y - accLRecent0[index] * m_yScale);
                            pNow.X = (float)(pOld.X + timeNow[index] * m_xScale);
                            pNow.Y = (float)(pOld.Y - accLOld[index] * m_yScale);

                            if (timeNow[index] - timeRecent0[index] > dis)
                            {
                                timeRecent0[index] = m_timeData[i];
                                accLRecent0[index] = m_accData[i];
                                if (iscmd[index] == 1) graphic.DrawLine(pen1, pt0, pNow);
                            }
                        }
                        break;
                    case 2:
                        {

                            timeNow[index] = m_timeData[i];
                            accLOld[index] = m_accData[i];
                            pt0.X = (float)(pOld.X + timeRecent0[index] * m_xScale);
                            pt0.Y = (float)(pOld.Y - accLRecent0[index] * m_yScale);
                            pNow.X = (float)(pOld.X + timeNow[index] * m_xScale);
                            pNow.Y = (float)(pOld.Y - accLOld[index] * m_yScale);

                            if (timeNow[index] - timeRecent0[index] > dis)
                            {
                                timeRecent0[index] = m_timeData[i];
                                accLRecent0[index] = m_accData[i];
                                if (iscmd[index] == 1) graphic.DrawLine(pen2, pt0, pNow);
                            }
                        }
                        break;
                    case 3:
                        {

                            timeNow[index] = m_timeData[i];
                            accLOld[index] = m_accData[i];
                            pt0.X = (float)(pOld.X + timeRecent0[index] * m_xScale);
                            pt0.Y = (float)(pOld.Y - accLRecent0[index] * m_yScale);
                            pNow.X = (float)(pOld.X + timeNow[index] * m_xScale);
                            pNow.Y = (float)(pOld.Y - accLOld[index] * m_yScale);

                            if (timeNow[index] - timeRecent0[index] > dis)
                            {
                                timeRecent0[index] = m_timeData[i];
                                accLRecent0[index] = m_accData[i];
                                if (iscmd[index] == 1) graphic.DrawLine(pen3, pt0, pNow);
                            }
                        }
                        break;
                    case 4:
                        {

                            timeNow[index] = m_timeData[i];
                            accLOld[index] = m_accData[i];
                            pt0.X = (float)(pOld.X + timeRecent0[index] * m_xScale);
                            pt0.Y = (float)(pOld.Y - accLRecent0[index] * m_yScale);
                            pNow.X = (float)(pOld.X + timeNow[index] * m_xScale);
                            pNow.Y = (float)(pOld.Y - accLOld[index] * m_yScale);

                            if (timeNow[index] - timeRecent0[index] > dis)
                            {
                                timeRecent0[index] = m_timeData[i];
                                accLRecent0[index] = m_accData[i];
                                if (iscmd[index] == 1) graphic.DrawLine(pen4, pt0, pNow);
                            }
                        }
                        break;
                    case 5:
                        {

                            timeNow[index] = m_timeData[i];
                            accLOld[index] = m_accData[i];
                            pt0.X = (float)(pOld.X + timeRecent0[index] * m_xScale);
                            pt0.Y = (float)(pOld.Y - accLRecent0[index] * m_yScale);
                            pNow.X = (float)(pOld.X + timeNow[index] * m_xScale);
                            pNow.Y = (float)(pOld.Y - accLOld[index] * m_yScale);

                            if (timeNow[index] - timeRecent0[index] > dis)
                            {
                                timeRecent0[index] = m_timeData[i];
                                accLRecent0[index] = m_accData[i];
                                if (iscmd[index] == 1) graphic.DrawLine(pen5, pt0, pNow);
                            }
                        }
                        break;
                    case 6:
                        {

                            timeNow[index] = m_timeData[i];
                            accLOld[index] = m_accData[i];
                            pt0.X = (float)(pOld.X + timeRecent0[index] * m_xScale);
                            pt0.Y = (float)(pOld.Y - accLRecent0[index] * m_yScale);
                            pNow.X = (float)(pOld.X + timeNow[index] * m_xScale);
                            pNow.Y = (float)(pOld.Y - accLOld[index] * m_yScale);

                            if (timeNow[index] - timeRecent0[index] > dis)
                            {
                                timeRecent0[index] = m_timeData[i];
                                accLRecent0[index] = m_accData[i];
                                if (iscmd[index] == 1) graphic.DrawLine(pen6, pt0, pNow);
                            }
                        }
                        break;
                    case 7:
                        {

                            timeNow[index] = m_timeData[i];
                            accLOld[index] = m_accData[i];
                            pt0.X = (float)(pOld.X + timeRecent0[index] * m_xScale);
                            pt0.Y = (float)(pOld.Y - accLRecent0[index] * m_yScale);
                            pNow.X = (float)(pOld.X + timeNow[index] * m_xScale);
                            pNow.Y = (float)(pOld.Y - accLOld[index] * m_yScale);

                            if (timeNow[index] - timeRecent0[index] > dis)
                            {
                                timeRecent0[index] = m_timeData[i];
                                accLRecent0[index] = m_accData[i];
                                if (iscmd[index] == 1) graphic.DrawLine(pen7, pt0, pNow);
                            }
                        }
                        break;
                    case 8:
                        break;
                    case 9:
                        break;
                    case 10:
                        break;
                    case 11:
                        break;
                    case 12:
                        break;
                    case 13:
                        break;
                    case 14:
                        break;
                    case 15:
                        break;
                    default:
                        //有八个轴以上就无法显示
                        break;
                }
            }
        }

        /// <summary>
        /// Sets the page geometry from the box size, with 50-pixel side margins and 20-pixel top
        /// and bottom margins, then starts the repaint timer. Example: the designer size of 182 by
        /// 166 gives a usable area of 82 by 126, spanning x 50 to 132 and y 20 to 146.
        /// </summary>
        private void scopeAT_Load(object sender, System.EventArgs e)
        {
            // Keeps the menu check in line with TopMost, which the designer also sets to true.
            alwaysShow.Checked = true;

            m_nPageWidth = scopeBox.Width;
            m_nPageHeight = scopeBox.Height;
            m_duPageWidth = m_nPageWidth - 2 * m_xDisLeft;
            m_duPageHeight = m_nPageHeight - 2 * m_yDisLeft;
            m_duPageLeft = m_xDisLeft;
            m_duPageBottom = m_nPageHeight - m_yDisLeft;

            m_duPageTop = m_yDisLeft;
            m_duPageRight = m_nPageWidth - m_xDisLeft;

            // Each tick only invalidates the box, so at a 10 ms interval every repaint repeats the
            // full acceleration pass over all samples.
            workTimer.Start();
            workTimer.Interval = 10;


            setString();
        }

        /// <summary>
        /// Passes the current caption to the language manager and shows whatever text comes back
        /// through the ref parameter.
        /// </summary>
        private void setString()
        {
            string str = this.Text;
            GlobalVariables.g_LangManager.GetDlgContext(str, ref str);
            this.Text = str;
        }

        private void scopeAT_FormClosed(object sender, System.Windows.Forms.FormClosedEventArgs e)
        {
            // The shared flag is reset whenever this window closes, by any route.
            GlobalVariables.m_ATcope = false;
        }

        /// <summary>
        /// Repeats the geometry from scopeAT_Load, and the two must stay the same or the plot will
        /// shift after the first resize. Invalidate then repaints at the new size.
        /// </summary>
        private void scopeBox_Resize(object sender, System.EventArgs e)
        {
            m_nPageWidth = scopeBox.Width;
            m_nPageHeight = scopeBox.Height;
            m_duPageWidth = m_nPageWidth - 2 * m_xDisLeft;
            m_duPageHeight = m_nPageHeight - 2 * m_yDisLeft;
            m_duPageLeft = m_xDisLeft;
            m_duPageBottom = m_nPageHeight - m_yDisLeft;

            m_duPageTop = m_yDisLeft;
            m_duPageRight = m_nPageWidth - m_xDisLeft;

            scopeBox.Invalidate();
        }

        private void workTimer_Tick(object sender, System.EventArgs e)
        {
            scopeBox.Invalidate();
        }

        /// <summary>
        /// 计算新的坐标系变化时缩放按照什么倍率，后续绘图以此倍率乘以物理坐标系单位得到窗体的值
        /// </summary>
        void changeScale()
        {
            // Legend scale is the usable width over 500, so 1000 pixels gives 2.
            m_mScale = (float)(m_duPageWidth / 500);

            // The larger of the longest recorded time and m_rangeTimeMin fills the usable width;
            // for example, 400 pixels over 2000 gives 0.2 pixels per time unit.
            m_xScale = (float)(m_duPageWidth / (Math.Max(moveTestControl.m_rangeTime[1], m_rangeTimeMin)));
            // Divided by twice the range because the origin is at the vertical middle, so the
            // largest absolute acceleration reaches the top or bottom margin. Example: height 126
            // and a range of 30000 give 0.0021 pixels per unit.
            m_yScale = (float)(m_duPageHeight / (2 * Math.Max(m_rangeAcc[1], m_rangeAccMin)));
        }


        private void alwaysShow_Click(object sender, System.EventArgs e)
        {
            // Checked is flipped first, and TopMost then follows the new state.
            alwaysShow.Checked = !alwaysShow.Checked;
            if (alwaysShow.Checked)
            {
                this.TopMost = true;
            }
            else
            {
                this.TopMost = false;
            }
        }

        /// <summary>
        /// 清理所有正在使用的资源。
        /// </summary>
        /// <param name="disposing">如果应释放托管资源，为 true；否则为 false。</param>
        protected override void Dispose(bool disposing)
        {
            // Disposes the container that holds the timer and the context menu, then lets the base
            // form release the rest.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows 窗体设计器生成的代码

        /// <summary>
        /// 设计器支持所需的方法 - 不要
        /// 使用代码编辑器修改此方法的内容。
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(scopeAT));
            this.scopeBox = new System.Windows.Forms.PictureBox();
            this.workTimer = new System.Windows.Forms.Timer(this.components);
            this.rightClickMenu = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.alwaysShow = new System.Windows.Forms.ToolStripMenuItem();
            ((System.ComponentModel.ISupportInitialize)(this.scopeBox)).BeginInit();
            this.rightClickMenu.SuspendLayout();
            this.SuspendLayout();
            // 
            // scopeBox
            // 
            this.scopeBox.BackColor = System.Drawing.Color.Black;
            this.scopeBox.Cursor = System.Windows.Forms.Cursors.Cross;
            this.scopeBox.Dock = System.Windows.Forms.DockStyle.Fill;
            this.scopeBox.Location = new System.Drawing.Point(0, 0);
            this.scopeBox.Name = "scopeBox";
            this.scopeBox.Size = new System.Drawing.Size(182, 166);
            this.scopeBox.TabIndex = 0;
            this.scopeBox.TabStop = false;
            this.scopeBox.Paint += new System.Windows.Forms.PaintEventHandler(this.scopeBox_Paint);
            this.scopeBox.Resize += new System.EventHandler(this.scopeBox_Resize);
            // 
            // workTimer
            // 
            this.workTimer.Tick += new System.EventHandler(this.workTimer_Tick);
            // 
            // rightClickMenu
            // 
            this.rightClickMenu.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.alwaysShow});
            this.rightClickMenu.Name = "rightClickMenu";
            this.rightClickMenu.Size = new System.Drawing.Size(153, 48);
            // 
            // alwaysShow
            // 
            this.alwaysShow.Checked = true;
            this.alwaysShow.CheckState = System.Windows.Forms.CheckState.Checked;
            this.alwaysShow.Name = "alwaysShow";
            this.alwaysShow.Size = new System.Drawing.Size(152, 22);
            this.alwaysShow.Text = "Always above";
            this.alwaysShow.Click += new System.EventHandler(this.alwaysShow_Click);
            // 
            // scopeAT
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.AutoSize = true;
            this.ClientSize = new System.Drawing.Size(182, 166);
            this.ContextMenuStrip = this.rightClickMenu;
            this.Controls.Add(this.scopeBox);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Name = "scopeAT";
            this.StartPosition = System.Windows.Forms.FormStartPosition.Manual;
            this.Text = "加速度-时间曲线";
            this.TopMost = true;
            this.FormClosed += new System.Windows.Forms.FormClosedEventHandler(this.scopeAT_FormClosed);
            this.Load += new System.EventHandler(this.scopeAT_Load);
            ((System.ComponentModel.ISupportInitialize)(this.scopeBox)).EndInit();
            this.rightClickMenu.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        #endregion
    }
}
