/*
 * Plots position against time for the displayed axes on a black PictureBox, redrawing the whole
 * picture whenever a 10 ms timer invalidates it or the box is resized. Samples come from the
 * shared lists on moveTestControl, interleaved so that sample i belongs to axis i modulo
 * m_totalAxisNum. Which axes are drawn is read from rows of the configuration table taken from
 * mainForm when the form is constructed. Each paint recomputes pixel scales from moveTestControl's
 * ranges, then renders the grid and the curves into an off-screen bitmap before copying it to the
 * screen. Load and Resize both fill the plot-area fields that the scale and drawing methods read.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Drawing.Imaging;
using System.Windows.Forms;

namespace FenroFen
{
    public class scopePT : Form
    {
        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.PictureBox scopeBox;
        /// <summary>
        /// Only invalidates scopeBox on each tick; its interval is set to 10 ms in Load.
        /// </summary>
        private System.Windows.Forms.Timer workTimer;
        private System.Windows.Forms.ContextMenuStrip rightClickMenu;
        /// <summary>
        /// Mirrors TopMost; alwaysShow_Click toggles it by hand because the designer leaves
        /// CheckOnClick at its default.
        /// </summary>
        private System.Windows.Forms.ToolStripMenuItem alwaysShow;

        //对于设置背景和坐标轴,主轴应该选择时间对应控制脉冲轴对应编码器机械位移，速度
        private DataTable m_table = mainForm.m_tableList[mainForm.m_curindex];
        /// <summary>
        /// The m_table initializer runs before this body and is never reassigned, so the form keeps
        /// the table at mainForm.m_curindex as it was at construction.
        /// </summary>
        public scopePT()
        {
            InitializeComponent();
        }

        public string m_cardType;	//运动控制器型号
        public int m_cardNo;		//卡索引号
        /// <summary>
        /// Number of interleaved axes in the sample lists; it sets the stride used to split
        /// samples, the number of legend rows and how many axes are looked up in the table. Only
        /// the first 8 axis indices get a colour and a curve.
        /// </summary>
        public int m_totalAxisNum = 2;  //显示轴数量

        //画布的比例因子
        float m_yScale = 1.0f;
        /// <summary>
        /// m_xScale is pixels per millisecond and m_yScale pixels per pulse; changeScale recomputes
        /// both on every paint.
        /// </summary>
        float m_xScale = 1.0f;
        /// <summary>
        /// Font scale factor: plot-area width divided by 500, so a 500 px wide plot area gives 1.
        /// </summary>
        float m_mScale = 1.0f;
        /// <summary>
        /// Smallest pixel gap between dashed grid lines; drawEdgePic skips grid steps that would
        /// fall closer than this.
        /// </summary>
        double m_minDis = 50;
        /// <summary>
        /// Lower bound in ms for the time span shown across the plot width, used when
        /// moveTestControl's range is smaller.
        /// </summary>
        public double m_rangeTimeMin = 500;
        /// <summary>
        /// Lower bound in pulses for the position span shown both above and below the centre line.
        /// </summary>
        public double m_rangePosMin  = 1000; 
        /// <summary>
        /// Pixel position of time 0, position 0; set at the start of each paint to the left edge
        /// and vertical middle of the plot area.
        /// </summary>
        PointF m_drawOrgPt = new PointF(0, 0);
        /// <summary>
        /// Left and right margin in pixels between the box edge and the plot area.
        /// </summary>
        private int m_xDisLeft = 50;
        /// <summary>
        /// Top and bottom margin in pixels.
        /// </summary>
        private int m_yDisLeft = 20;
        //点位运动
        public int m_moveType;
        /// <summary>
        /// Replaced on every drawSampleLines call by the lists held on moveTestControl, so both
        /// fields refer to those same list objects.
        /// </summary>
        List<Double> m_posData = new List<double>();
        List<Double> m_timeData = new List<double>();

        // Page Size and Position
        private int m_nPageWidth;
        /// <summary>
        /// Plot area in pixels: the box size minus both margins, plus its left, bottom, top and
        /// right edges.
        /// </summary>
        private int m_nPageHeight;
        private double m_duPageWidth;
        private double m_duPageHeight;
        private double m_duPageLeft;
        private double m_duPageBottom;
        private double m_duPageTop;
        private double m_duPageRight;
        /// <summary>
        /// Red pen for the two main axes drawn by drawEdgePic.
        /// </summary>
        System.Drawing.Pen mypen = new System.Drawing.Pen(System.Drawing.Color.Red, 1);

        /// <summary>
        /// Disposes the designer's component container, which owns the timer and the context menu,
        /// then lets the base form clean up.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds a PictureBox that fills the form, the timer, and a context menu whose single
        /// checked item matches the form starting TopMost; hooks Paint, Resize, Tick, Click, Load
        /// and FormClosed to the handlers below.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(scopePT));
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
            // scopePT
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.AutoSize = true;
            this.ClientSize = new System.Drawing.Size(182, 166);
            this.ContextMenuStrip = this.rightClickMenu;
            this.Controls.Add(this.scopeBox);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Name = "scopePT";
            this.StartPosition = System.Windows.Forms.FormStartPosition.Manual;
            this.Text = "位置-时间曲线";
            this.TopMost = true;
            this.FormClosed += new System.Windows.Forms.FormClosedEventHandler(this.scopePT_FormClosed);
            this.Load += new System.EventHandler(this.scopePT_Load);
            ((System.ComponentModel.ISupportInitialize)(this.scopeBox)).EndInit();
            this.rightClickMenu.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        // Window Load and Close
        private void scopePT_Load(object sender, EventArgs e)
        {
            // Keeps the check mark in step with the designer's TopMost setting on every load.
            alwaysShow.Checked = true;  //设置为显示最前面

            // Example: a 400 x 300 box gives a 300 x 260 plot area with left 50, right 350, top 20
            // and bottom 280.
            m_nPageWidth = scopeBox.Width;
            m_nPageHeight = scopeBox.Height;
            m_duPageWidth = m_nPageWidth - 2 * m_xDisLeft;
            m_duPageHeight = m_nPageHeight - 2 * m_yDisLeft;
            m_duPageLeft = m_xDisLeft;
            m_duPageBottom = m_nPageHeight - m_yDisLeft;
            m_duPageTop = m_yDisLeft;
            m_duPageRight = m_nPageWidth - m_xDisLeft;

            // Interval is set right after Start; the timer then runs at 10 ms.
            workTimer.Start();
            workTimer.Interval = 10;
            setString();
        }
        /// <summary>
        /// Passes the current title to the language manager and shows whatever text the call leaves
        /// in the ref argument.
        /// </summary>
        void setString()
        {
            String defString = this.Text;
            GlobalVariables.g_LangManager.GetDlgContext(defString, ref defString);
            this.Text = defString;
        }
        private void scopePT_FormClosed(object sender, FormClosedEventArgs e)
        {
            // Resets the shared flag in GlobalVariables to false when the window closes.
            GlobalVariables.m_PTcope = false;
        }

        private void workTimer_Tick(object sender, EventArgs e)
        {
            scopeBox.Invalidate();
        }

        /// <summary>
        /// Rebuilds the whole picture each time: origin, scales, grid and curves, in that order,
        /// because the grid and curves both read the origin and the scales.
        /// </summary>
        private void scopeBox_Paint(object sender, PaintEventArgs e)
        {
            //重画背景
            Graphics graph = e.Graphics;		//目标物理绘图设备上创建显示Graphics

            m_drawOrgPt.X = (float)m_duPageLeft;
            m_drawOrgPt.Y = (float)m_duPageBottom;
            // Overrides the line above: the origin sits at the vertical middle so negative
            // positions fit below it. With bottom 280 and height 260 the origin row is 150.
            m_drawOrgPt.Y = (float)(m_duPageBottom - m_duPageHeight / 2);

            changeScale();
            // Drawing into a bitmap of the box size and copying it with one DrawImage call keeps
            // half-drawn frames off screen; the bitmap and its Graphics are disposed after each
            // paint.
            Bitmap mem = new Bitmap(m_nPageWidth, m_nPageHeight);
            Graphics Memgraphic = Graphics.FromImage(mem);
            drawEdgePic(Memgraphic);
            //画数据
            drawSampleLines(Memgraphic, m_moveType);
            graph.DrawImage(mem, 0, 0);
            Memgraphic.Dispose();
            mem.Dispose();
        }

        void changeScale()
        {
            //绘制比例改变
            m_mScale = (float)(m_duPageWidth / 500.0);
            // Example: plot width 1000 and moveTestControl.m_rangeTime[1] of 2000 give 0.5 px per
            // ms; a range below 500 is treated as 500. Plot height 400 with m_rangePos[1] of 1000
            // gives 0.2 px per pulse, so +1000 reaches the top edge and -1000 the bottom, since
            // the height is split between both signs.
            m_xScale = (float)(m_duPageWidth / Math.Max(moveTestControl.m_rangeTime[1], m_rangeTimeMin));
            m_yScale = (float)(m_duPageHeight / (2.0 * Math.Max(moveTestControl.m_rangePos[1], m_rangePosMin)));

        }

        /// <summary>
        /// Works out which axes are enabled, draws the coloured legend, then walks the interleaved
        /// samples and draws each enabled axis as a chain of segments.
        /// </summary>
        void drawSampleLines(Graphics graphic, int moveType)
        {
            // Rows whose type is "5" are read by default, and type "7" when moveType is 1.
            String cmdName = "5";
            if (moveType == 1)
            {
                cmdName = "7";
            }
            // One flag per axis; only the first m_totalAxisNum entries are set here, and an axis
            // with no matching row stays 0 and is not drawn.
            int[] isDraw = new int[32];
            for (int axis = 1; axis <= m_totalAxisNum; axis++)
            {
                if (m_table.Rows.Count > 0)
                {
                    string type;
                    string paraName;
                    string axisNo;
                    string value;
                    int axisNumNo;
                    // The whole table is scanned once per axis, and when several rows match the
                    // last one wins; a value other than "1" or "0" leaves the flag unchanged.
                    // int.Parse runs on every row before the type check, so each row's axis column
                    // must hold an integer or the paint throws FormatException.
                    foreach (DataRow dr in m_table.Rows)
                    {
                        type = dr["配置类型"].ToString();
                        paraName = dr["配置项"].ToString();
                        axisNo = dr["轴数"].ToString();
                        value = dr["配置值"].ToString();
                        axisNumNo = int.Parse(axisNo);
                        //选择当前轴
                        if (type == cmdName)
                        {
                            // Axis numbers in the table start at 1, while isDraw starts at index
                            // 0.
                            if (paraName == "运动轴选择" && (axisNumNo == axis))
                            {
                                if (value == "1") isDraw[axis - 1] = 1;
                                if (value == "0") isDraw[axis - 1] = 0;
                            }
                        }
                    }
                }
            }
            // m_posData must hold at least as many entries as m_timeData, because both are indexed
            // by the same counter below.
            m_posData = moveTestControl.m_posData;
            m_timeData = moveTestControl.m_timeData;

            // Per-axis previous and current points all start at 0, so each axis's first segment
            // runs from the origin to its first sample.
            double[] timeOld = new double[m_totalAxisNum];
            double[] timeNew = new double[m_totalAxisNum];
            double[] posOld = new double[m_totalAxisNum];
            double[] posNew = new double[m_totalAxisNum];
            double[] realPosOld = new double[m_totalAxisNum];
            double[] realPosNew = new double[m_totalAxisNum];
            double[] encPosOld = new double[m_totalAxisNum];
            double[] encPosNew = new double[m_totalAxisNum];
            for (int axis = 0; axis < m_totalAxisNum; axis++)
            {
                timeOld[axis] = 0.0;
                timeNew[axis] = 0.0;
                posOld[axis] = 0.0;
                posNew[axis] = 0.0;
                realPosOld[axis] = 0.0;
                realPosNew[axis] = 0.0;
                encPosOld[axis] = 0.0;
                encPosNew[axis] = 0.0;
            }
            //画笔更新
            Pen penWhite = new Pen(Color.White, 1);		//白色画笔正常
            Pen penGreen = new Pen(Color.LimeGreen, 1);		//绿色画笔
            Pen penBlue = new Pen(Color.RoyalBlue, 1);		//蓝色画笔
            Pen penRed = new Pen(Color.Red, 1);
            Pen penOrange = new Pen(Color.Orange, 1);
            Pen penViolet = new Pen(Color.Violet, 1);
            Pen penBrow = new Pen(Color.SandyBrown, 1);
            Pen penCyan = new Pen(Color.SkyBlue, 1);
            // The legend column starts one margin in from the right edge of the box.
            int width = scopeBox.Width;
            int colName = width - m_xDisLeft;
            int colUnitNum = 4;
            int colUnitPix = 15;
            //图像初始化
            string pulseString = "0";
            SolidBrush whiteBrush = new SolidBrush(Color.White);
            int fontSize = 10;
            // Legend font grows with the plot width but never drops below 10: a 1000 px plot gives
            // m_mScale 2, a 20 pt font and rows 30 px apart, while a 300 px plot keeps size 10 and
            // 15 px rows.
            if (fontSize * m_mScale < 10)
            {
                fontSize = 10;
                colUnitPix = 15;
            }
            else
            {
                fontSize = (int)(fontSize * m_mScale);
                colUnitPix = (int)(15 * m_mScale);
            }
            Font numFont = new Font("宋体", fontSize);
            // Writes "#0", "#1" and so on, one row each, coloured by axis index whether or not the
            // axis is enabled; indices past 7 fall to the continue and get no label.
            for (int axis = 0; axis < m_totalAxisNum; axis++)
            {
                pulseString = "#" + axis.ToString();
                switch (axis)
                {
                    case 0:
                        {
                            whiteBrush.Color = Color.White;
                            break;
                        }
                    case 1:
                        {
                            whiteBrush.Color = Color.LimeGreen;
                            break;
                        }
                    case 2:
                        {
                            whiteBrush.Color = Color.RoyalBlue;
                            break;
                        }
                    case 3:
                        {
                            whiteBrush.Color = Color.Red;
                            break;
                        }
                    case 4:
                        {
                            whiteBrush.Color = Color.Orange;
                            break;
                        }
                    case 5:
                        {
                            whiteBrush.Color = Color.Violet;
                            break;
                        }
                    case 6:
                        {
                            whiteBrush.Color = Color.Brown;
                            break;
                        }
                    case 7:
                        {
                            whiteBrush.Color = Color.SkyBlue;
                            break;
                        }
                    default:
                        continue;
                }
                // Row y is 4 + axis * colUnitPix, so with 15 px rows axis 1 sits at y 19.
                graphic.DrawString(pulseString, numFont, whiteBrush, colName, colUnitNum + axis * colUnitPix);
            }

            //开始绘制波形
            PointF pt1 = new PointF();
            PointF pt2 = new PointF();
            PointF pt3 = new PointF();
            pt1 = m_drawOrgPt;
            // Sample ii belongs to axis ii % m_totalAxisNum: with 2 axes, samples 0, 2, 4 form
            // axis 0 and samples 1, 3, 5 form axis 1. Scaled times are added to the origin X and
            // scaled positions subtracted from the origin Y, since screen Y grows downward.
            for (int ii = 0; ii < m_timeData.Count; ii++)
            {
                int axis = ii % m_totalAxisNum;
                switch (axis)
                {
                    // Every case repeats these steps with its own pen: map the stored previous
                    // point and the new sample to pixels, store the sample as previous, and draw
                    // only if the axis is enabled, so hidden axes still advance. With scales 0.5
                    // and 0.2 and origin (50, 150), a sample at 100 ms and 500 pulses maps to
                    // (100, 50).
                    case 0:
                        timeNew[axis] = m_timeData[ii];
                        posNew[axis] = m_posData[ii];
                        pt2.X = pt1.X + (float)timeOld[axis] * m_xScale;
                        pt2.Y = (float)(pt1.Y - posOld[axis] * m_yScale);
                        pt3.X = pt1.X + (float)timeNew[axis] * m_xScale;
                        pt3.Y = (float)(pt1.Y - posNew[axis] * m_yScale);
                        timeOld[axis] = m_timeData[ii];
                        posOld[axis] = m_posData[ii];
                        if (isDraw[axis] == 1)
                        {
                            graphic.DrawLine(penWhite, pt2, pt3);
                        }
                        break;
                    case 1:
                        timeNew[axis] = m_timeData[ii];
                        posNew[axis] = m_posData[ii];
                        pt2.X = pt1.X + (float)timeOld[axis] * m_xScale;
                        pt2.Y = (float)(pt1.Y - posOld[axis] * m_yScale);
                        pt3.X = pt1.X + (float)timeNew[axis] * m_xScale;
                        pt3.Y = (float)(pt1.Y - posNew[axis] * m_yScale);
                        timeOld[axis] = m_timeData[ii];
                        posOld[axis] = m_posData[ii];
                        if (isDraw[axis] == 1)
                        {
                            graphic.DrawLine(penGreen, pt2, pt3);
                        }
                        break;
                    case 2:
                        timeNew[axis] = m_timeData[ii];
                        posNew[axis] = m_posData[ii];
                        pt2.X = pt1.X + (float)timeOld[axis] * m_xScale;
                        pt2.Y = (float)(pt1.Y - posOld[axis] * m_yScale);
                        pt3.X = pt1.X + (float)timeNew[axis] * m_xScale;
                        pt3.Y = (float)(pt1.Y - posNew[axis] * m_yScale);
                        timeOld[axis] = m_timeData[ii];
                        posOld[axis] = m_posData[ii];
                        if (isDraw[axis] == 1)
                        {
                            graphic.DrawLine(penBlue, pt2, pt3);
                        }
                        break;
                    case 3:
                        timeNew[axis] = m_timeData[ii];
                        posNew[axis] = m_posData[ii];
                        pt2.X = pt1.X + (float)timeOld[axis] * m_xScale;
                        pt2.Y = (float)(pt1.Y - posOld[axis] * m_yScale);
                        pt3.X = pt1.X + (float)timeNew[axis] * m_xScale;
                        pt3.Y = (float)(pt1.Y - posNew[axis] * m_yScale);
                        timeOld[axis] = m_timeData[ii];
                        posOld[axis] = m_posData[ii];
                        if (isDraw[axis] == 1)
                        {
                            graphic.DrawLine(penRed, pt2, pt3);
                        }
                        break;
                    case 4:
                        timeNew[axis] = m_timeData[ii];
                        posNew[axis] = m_posData[ii];
                        pt2.X = pt1.X + (float)timeOld[axis] * m_xScale;
                        pt2.Y = (float)(pt1.Y - posOld[axis] * m_yScale);
                        pt3.X = pt1.X + (float)timeNew[axis] * m_xScale;
                        pt3.Y = (float)(pt1.Y - posNew[axis] * m_yScale);
                        timeOld[axis] = m_timeData[ii];
                        posOld[axis] = m_posData[ii];
                        if (isDraw[axis] == 1)
                        {
                            graphic.DrawLine(penOrange, pt2, pt3);
                        }
                        break;
                    case 5:
                        timeNew[axis] = m_timeData[ii];
                        posNew[axis] = m_posData[ii];
                        pt2.X = pt1.X + (float)timeOld[axis] * m_xScale;
                        pt2.Y = (float)(pt1.Y - posOld[axis] * m_yScale);
                        pt3.X = pt1.X + (float)timeNew[axis] * m_xScale;
                        pt3.Y = (float)(pt1.Y - posNew[axis] * m_yScale);
                        timeOld[axis] = m_timeData[ii];
                        posOld[axis] = m_posData[ii];
                        if (isDraw[axis] == 1)
                        {
                            graphic.DrawLine(penViolet, pt2, pt3);
                        }
                        break;
                    case 6:
                        timeNew[axis] = m_timeData[ii];
                        posNew[axis] = m_posData[ii];
                        pt2.X = pt1.X + (float)timeOld[axis] * m_xScale;
                        pt2.Y = (float)(pt1.Y - posOld[axis] * m_yScale);
                        pt3.X = pt1.X + (float)timeNew[axis] * m_xScale;
                        pt3.Y = (float)(pt1.Y - posNew[axis] * m_yScale);
                        timeOld[axis] = m_timeData[ii];
                        posOld[axis] = m_posData[ii];
                        if (isDraw[axis] == 1)
                        {
                            graphic.DrawLine(penBrow, pt2, pt3);
                        }
                        break;
                    case 7:
                        timeNew[axis] = m_timeData[ii];
                        posNew[axis] = m_posData[ii];
                        pt2.X = pt1.X + (float)timeOld[axis] * m_xScale;
                        pt2.Y = pt1.Y - (float)posOld[axis] * m_yScale;
                        pt3.X = pt1.X + (float)timeNew[axis] * m_xScale;
                        pt3.Y = pt1.Y - (float)posNew[axis] * m_yScale;
                        timeOld[axis] = m_timeData[ii];
                        posOld[axis] = m_posData[ii];
                        if (isDraw[axis] == 1)
                        {
                            graphic.DrawLine(penCyan, pt2, pt3);
                        }
                        break;
                    // Axis indices past 7 are not drawn.
                    default:
                        break;
                }
            }
        }


        /// <summary>
        /// Draws the red main axes, then dashed grid lines every 500 ms and every 500 pulses with
        /// yellow labels, walking outward from the origin in four directions, and finally draws the
        /// axes again on top.
        /// </summary>
        void drawEdgePic(Graphics graphic)
        {
            double xInc = 50; //每个单位间距离
            double yInc = 50;  //单位刻度长度
            PointF orgpt = new PointF(); //原点对应的坐标系
            PointF uppt = new PointF();   //临时坐标
            PointF downpt = new PointF();
            orgpt = m_drawOrgPt;
            //临时变量
            int tempunit = 0;
            double tempx = 0;
            double tempy = 0;
            //要显示的图形线条的格式和内容
            string s = "0";   //字符变量
            Font ft = new Font("宋体", 9);  // 字体初始化
            SolidBrush brWhite = new SolidBrush(Color.White);
            SolidBrush brNumColor = new SolidBrush(Color.Yellow);
            Pen pen = new Pen(System.Drawing.Color.White, 1);	//画笔颜色设置
            float[] dashValues1 = { 2, 3 };
            pen.DashPattern = dashValues1;
            //*************设置抗锯齿
            graphic.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;      //设置抗锯齿模式
            //Y坐标偏移						
            float moveDisX = 0; ;
            // Both offsets stay zero, so every plot edge below is used exactly as Load or Resize
            // computed it.
            float moveDisY = 0;

            graphic.DrawLine(mypen, new PointF(orgpt.X, (float)m_duPageBottom - moveDisY), new PointF(orgpt.X, (float)m_duPageTop - moveDisY));
            graphic.DrawLine(mypen, new PointF((float)m_duPageLeft - moveDisX, orgpt.Y), new PointF((float)m_duPageRight - moveDisX, orgpt.Y));
            // Grid step in data units, 500 ms along X and 500 pulses along Y, turned into pixel
            // steps with the current scales.
            int unit = 500;
            int unity = 500;
            graphic.DrawString("T/ms", ft, brWhite, (float)m_duPageRight + 20 - moveDisX, orgpt.Y + 5);
            unit = 500;
            xInc = unit * m_xScale;
            graphic.DrawString("pulse", ft, brWhite, orgpt.X - 50, 5 - moveDisY);
            unity = 500;
            yInc = unity*m_yScale ;
            double num = 0;
            tempunit = 0;
            tempx = orgpt.X;
            tempy = orgpt.Y;
            downpt.Y = (float)m_duPageBottom - moveDisY;
            uppt.Y = (float)m_duPageTop - moveDisY;
            num = m_minDis;

            // num counts pixels since the last drawn line and starts at m_minDis, so the line at
            // the origin is always drawn. A 125 px step draws every line; a 20 px step draws every
            // third, since num goes 20, 40, 60 before reaching 50. tempunit counts every step, so
            // labels stay true multiples of 500.
            while (tempx <= (m_duPageRight - moveDisX))
            {
                downpt.X = (float)tempx;
                uppt.X = downpt.X;
                if (num >= m_minDis)
                {
                    graphic.DrawLine(pen, downpt, uppt);
                    int tempint = tempunit * unit;
                    s = tempint.ToString();
                    if (tempunit == 0)//坐标头部是0
                    {
                        graphic.DrawString(s, ft, brNumColor, downpt.X - 10, orgpt.Y + 5);
                    }
                    else
                    {
                        graphic.DrawString(s, ft, brNumColor, downpt.X - 20, orgpt.Y + 5);
                    }
                    num = 0;
                }
                tempx += xInc;
                num += xInc;
                tempunit += 1;
            }
            tempunit = 0;
            tempx = orgpt.X;
            tempy = orgpt.Y;
            downpt.Y = (float)m_duPageBottom - moveDisY;
            uppt.Y = (float)m_duPageTop - moveDisY;
            num = m_minDis;//有个最小的间隔，使横坐标不至于太密
            // Leftward pass that labels negative times; it starts again at the origin, and with
            // the origin on the left edge of the plot area it reaches only the origin line itself.
            while (tempx >= (m_duPageLeft - moveDisX))
            {
                downpt.X = (float)tempx;
                uppt.X = downpt.X;
                if (num >= m_minDis)
                {
                    graphic.DrawLine(pen, downpt, uppt);
                    int tempint = tempunit * unit;
                    s = tempint.ToString();
                    if (tempunit == 0)
                    {
                        graphic.DrawString(s, ft, brNumColor, downpt.X - 10, orgpt.Y + 5);
                    }
                    else
                    {
                        graphic.DrawString(s, ft, brNumColor, downpt.X - 20, orgpt.Y + 5);
                    }
                    num = 0;
                }
                tempx -= xInc;
                num += xInc;
                tempunit -= 1;
            }
            tempunit = 0;
            tempx = orgpt.X;
            tempy = orgpt.Y;
            downpt.X = (float)m_duPageLeft - moveDisX;
            uppt.X = (float)m_duPageRight - moveDisX;
            num = m_minDis;
            // Upward pass for horizontal lines with positive labels; step 0 is skipped so the time
            // axis gets no dashed line or label. Labels sit 40 px left of the vertical axis,
            // inside the left margin.
            while (tempy >= (m_duPageTop - moveDisY))
            {
                downpt.Y = (float)tempy;
                uppt.Y = downpt.Y;
                if (tempunit != 0)
                {
                    if (num >= m_minDis)
                    {
                        graphic.DrawLine(pen, downpt, uppt);
                        int tempint = (int)(tempunit * unity);
                        s = tempint.ToString();
                        graphic.DrawString(s, ft, brNumColor, orgpt.X - 40, downpt.Y);
                        num = 0;
                    }
                }
                tempy -= yInc;
                num += yInc;
                tempunit += 1;
            }
            tempunit = 0;
            tempx = orgpt.X;
            tempy = orgpt.Y;
            downpt.X = (float)(m_duPageLeft - moveDisX);
            uppt.X = (float)(m_duPageRight - moveDisX);
            num = m_minDis;
            // Downward pass, mirroring the upward one, with negative labels.
            while (tempy <= (m_duPageBottom - moveDisY))
            {
                downpt.Y = (float)tempy;
                uppt.Y = downpt.Y;
                if (tempunit != 0)
                {
                    if (num >= m_minDis)
                    {
                        graphic.DrawLine(pen, downpt, uppt);
                        int tempint = (int)(tempunit * unity);
                        s = tempint.ToString();
                        graphic.DrawString(s, ft, brNumColor, orgpt.X - 40, downpt.Y);
                        num = 0;
                    }
                }
                tempy += yInc;
                num += yInc;
                tempunit -= 1;
            }
            // Drawn again last so the dashed grid lines do not cover the axes.
            graphic.DrawLine(mypen, new PointF(orgpt.X, (float)m_duPageBottom - moveDisY), new PointF(orgpt.X, (float)m_duPageTop - moveDisY));
            graphic.DrawLine(mypen, new PointF((float)(m_duPageLeft - moveDisX), orgpt.Y), new PointF((float)(m_duPageRight - moveDisX), orgpt.Y));
        }

        /// <summary>
        /// Repeats the plot-area computation from Load for the new size and asks for a repaint so
        /// the scales and grid follow it.
        /// </summary>
        private void scopeBox_Resize(object sender, EventArgs e)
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

        /// <summary>
        /// Flips the check mark by hand and keeps TopMost equal to it.
        /// </summary>
        private void alwaysShow_Click(object sender, EventArgs e)
        {
            alwaysShow.Checked = !alwaysShow.Checked;

            if (alwaysShow.Checked)
            {
                TopMost = true;
            }
            else
            {
                TopMost = false;
            }
        }
    }
}
