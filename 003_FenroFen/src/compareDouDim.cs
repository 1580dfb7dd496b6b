/*
 * Lets the user click target points on a black scope picture, turns each click from pixels into
 * axis pulse positions, and then runs the two chosen axes through those points on a worker thread.
 * The user adds points with the mouse (MouseDown) into m_comPtList, and startBtn_Click starts
 * testMoving on a new thread. testMoving first moves to the first point, loads every point into
 * the card's two-axis compare buffer (for the LTDMC card family), and then moves point to point by
 * line or arc interpolation. A 10 ms timer polls positions, motion-done flags, compare counters
 * and one output bit, writes them into the read-only text boxes and repaints the scope. Painting
 * and mouse hit-testing share one pixel/pulse mapping that getScale rebuilds from the four range
 * fields on every paint.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.Threading;

namespace FenroFen
{
    public partial class compareDouDim : UserControl
    {
        /**************************************变量定义********************************************************/
        public int m_cardNo = 0;     //默认控制器卡索引，一般为0
        /// <summary>
        /// Compared as an exact string throughout to pick the CardFunction wrapper (m_LTDMC,
        /// m_2410C or m_5480) and the output count; the host must set it before Load runs, because
        /// Load uses it to fill the output-port list.
        /// </summary>
        public string m_cardType;	//控制器名称

        /// <summary>
        /// Read only in Load, so it must be set before the control loads; each axis combo lists
        /// indices 0 to m_totalAxisNum-1.
        /// </summary>
        public int m_totalAxisNum = 2;//轴总数

        /// <summary>
        /// Reset to 1.0 on each start and multiplied by 1.05 or 0.95 on each wheel step during a
        /// run, so it holds the running product of wheel adjustments.
        /// </summary>
        public double m_rollScale = 1.0;//滚轮取的比a值
        public int m_comNum = 256;     //比较个数
        /// <summary>
        /// The four ranges give the pulse span shown by the scope: left edge is -m_xMinus, right
        /// edge +m_xPlus, bottom -m_yMinus, top +m_yPlus; Load resets all four to 2000, and
        /// drawParaBtn_Click lets the user change them.
        /// </summary>
        public int m_xPlus = 2000;      //正X轴范围
        public int m_xMinus = 2000;     //负X轴范围
        public int m_yPlus = 2000;      //正Y轴范围
        public int m_yMinus = 2000;     //负Y轴范围

        /// <summary>
        /// Number of entries offered in outPutCombox; Load overwrites it per card type, and unknown
        /// types keep this 16.
        /// </summary>
        public int m_outNum = 16;//输出口总数

        /// <summary>
        /// Shared between the UI thread (mouse adds, clear) and the worker thread (testMoving
        /// copies it), which is why those accesses take a lock on the list itself; points are
        /// stored in pulse units, not pixels.
        /// </summary>
        List<Point> m_comPtList = new List<Point>();//比较位置点
        List<Point> m_comedPtList = new List<Point>(); //已经比较位置点
        /// <summary>
        /// Copied from comScopePic in Load and used as the size of the off-screen bitmap in each
        /// paint.
        /// </summary>
        private int m_nPageWidth = 0;//图像的宽度，单位：像素
        private int m_nPageHeight = 0;//图像的高度，单位：像素

        private double m_duPageWidth = 0.0;//图像的宽度，单比例

        private double m_duPageHeight = 0.0;//图像的高度，单比例

        /// <summary>
        /// Page edges in pixel space; bottom equals the picture height because screen Y grows
        /// downward while axis Y grows upward.
        /// </summary>
        private double m_duPageLeft = 0.0;	//图像的左边
        private double m_duPageBottom = 0.0;//图像的底部
        private double m_duPageTop = 0.0;	//图像的顶部
        private double m_duPageRight = 0.0;	//图像的右边

        /// <summary>
        /// Page edges in pulse space, filled by getScale from the range fields, e.g. left -2000 and
        /// bottom -2000 with the defaults.
        /// </summary>
        private int m_posPageLeft = 0;	//图像的左边
        private int m_posPageBottom = 0;//图像的底部
        private int m_posPageTop = 0;	//图像的顶部
        private int m_posPageRight = 0;	//图像的右边

        /// <summary>
        /// Pulses per pixel, recomputed by getScale; with the default 4000-pulse span, X is
        /// 4000/680 ≈ 5.88 and Y is 4000/540 ≈ 7.41.
        /// </summary>
        private double m_yScale = 1.0; //Y轴比率：单位：脉冲/毫米
        private double m_xScale = 1.0; //X轴比率：单位：脉冲/毫米

        /// <summary>
        /// Worker running testMoving; it is replaced on each start, and both testMoving and
        /// stopBtn_Click end it with Abort.
        /// </summary>
        public Thread myThread; //工作线程

        /// <summary>
        /// Guards startBtn_Click against starting a second run and enables speed changes by mouse
        /// wheel; it is set true on start and cleared when testMoving finishes, when it rejects bad
        /// input, and when stop is pressed.
        /// </summary>
        private bool m_bComMove = false; //是否运动过

        /// <summary>
        /// True between a left press on the scope and the next mouse-up, so moves only trigger
        /// repaints while the button is held.
        /// </summary>
        private bool m_bMove = false;//鼠标下移动过



        /// <summary>
        /// Builds the designer controls and hooks the wheel on the user control itself, so wheel
        /// steps reach scope_MouseWheel wherever the control has focus.
        /// </summary>
        public compareDouDim()
        {
            InitializeComponent();

            //鼠标滚轮
            this.MouseWheel += new MouseEventHandler(scope_MouseWheel);
        }

        /// <summary>
        /// Fills the combos, seeds the display boxes, sizes the drawing page and starts polling; it
        /// depends on m_cardType and m_totalAxisNum already being set by the host.
        /// </summary>
        private void compareDouDim_Load(object sender, EventArgs e)
        {
            // 设置参数默认值
            CheckForIllegalCrossThreadCalls = false;
            m_comPtList.Clear();//比较位置点
            // Items are boxed ints, so the SelectedItem assignments below match them by value;
            // selecting 0 and 1 needs at least two axes.
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                axisXcombo.Items.Add(i);
                axisYcombo.Items.Add(i);
            }
            axisXcombo.SelectedItem = 0;
            axisYcombo.SelectedItem = 1;

            // The text boxes double as stored state: the timer parses them to detect change and
            // drawCurrentPoint parses them to place the cursor, so they must always hold integers.
            curXposText.Text = "0";
            curYposText.Text = "0";
            comXposText.Text = "0";
            comYposText.Text = "0";
            selectXposTextBox.Text = "0";
            selectYposTextBox.Text = "0";
            remainPointTextBox.Text = "256";
            runnedPointTextBox.Text = "0";
            moveSpeedTextBox.Text = "1000";
            accTime.Text = "0.001";
            TurnSpeedTextBox.Text = "100.00";
            // Each item is passed through the language manager; testMoving later compares the
            // selected text with the same translated strings to decide between line and arc moves.
            string context = "直线插补";
            string context1 = context;
            GlobalVariables.g_LangManager.GetControlContext(context1, ref context);
            context1 = context;
            moveTypeCombo.Items.Add(context1);
            context1 = "圆弧插补";
            context = context1;
            GlobalVariables.g_LangManager.GetControlContext(context1, ref context);
            context1 = context;
            moveTypeCombo.Items.Add(context1);
            moveTypeCombo.SelectedIndex = 0;
            // Several card types share each count; a type matched by none of these tests keeps the
            // current m_outNum.
            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00"
                || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC5801" || m_cardType == "DMC5401" || m_cardType == "DMC5401")
            {
                m_outNum = 16;
            }
            if (m_cardType == "DMC3410" || m_cardType == "DMC5410")
            {
                m_outNum = 24;
            }
            if (m_cardType == "DMC2410C")
            {
                m_outNum = 32;
            }
            if (m_cardType == "DMC5480")
            {
                m_outNum = 20;
            }
            // The combo index doubles as the output bit number tested in workTimer_Tick.
            for (int i = 0; i < m_outNum; i++)
            {
                outPutCombox.Items.Add(i);
            }
            outPutCombox.SelectedItem = 0;

            // Built the same way as the move types; the default is chosen by translating the
            // command-position text again and selecting the item equal to it.
            string context2 = "指令位置";
            string context3 = context2;
            GlobalVariables.g_LangManager.GetControlContext(context3, ref context2);
            context3 = context2;
            cmpSourceCombo.Items.Add(context3);
            context3 = "反馈位置";
            context2 = context3;
            GlobalVariables.g_LangManager.GetControlContext(context3, ref context2);
            context3 = context2;
            cmpSourceCombo.Items.Add(context3);
            context2 = "指令位置";
            GlobalVariables.g_LangManager.GetControlContext(context2, ref context2);
            cmpSourceCombo.SelectedItem = context2;

            //***********************图片处理**************************************
            m_nPageWidth = comScopePic.Width;
            m_nPageHeight = comScopePic.Height;

            // With the designer size the page is 680 x 540 pixels, the numbers used in the worked
            // examples below.
            m_duPageWidth = (double)m_nPageWidth;
            m_duPageHeight = (double)m_nPageHeight;

            m_duPageLeft = 0.0;
            m_duPageBottom = m_nPageHeight;
            m_duPageTop = 0.0;
            m_duPageRight = m_nPageWidth;

            // Resets the ranges so every load starts with a ±2000-pulse view, whatever the host
            // set in the public fields.
            m_xMinus = 2000;
            m_xPlus = 2000;
            m_yMinus = 2000;
            m_yPlus = 2000;

            //定时器
            workTimer.Enabled = true;
            // The timer is enabled before its interval is set; each tick polls the card and
            // repaints, so the display updates about every 10 ms.
            workTimer.Interval = 10; // 监控时间间隔为10毫秒
            // Runs last, after the combos are filled, so only control Text values are translated,
            // not item lists.
            setString();

        }

        /// <summary>
        /// Sends the Text of every direct child and of every child in the four group boxes through
        /// the language manager and writes back the result; controls nested deeper are not visited.
        /// </summary>
        private void setString()
        {
            string context = this.Text;
            foreach (Control control in this.Controls)
            {
                context = control.Text;
                GlobalVariables.g_LangManager.GetControlContext(context, ref context);
                control.Text = context;
            }

            foreach (Control control2 in groupBox1.Controls)
            {
                context = control2.Text;
                GlobalVariables.g_LangManager.GetControlContext(context, ref context);
                control2.Text = context;
            }
            foreach (Control control3 in groupBox2.Controls)
            {
                context = control3.Text;
                GlobalVariables.g_LangManager.GetControlContext(context, ref context);
                control3.Text = context;
            }

            foreach (Control control4 in groupBox3.Controls)
            {
                context = control4.Text;
                GlobalVariables.g_LangManager.GetControlContext(context, ref context);
                control4.Text = context;
            }

            foreach (Control control6 in groupBox4.Controls)
            {
                context = control6.Text;
                GlobalVariables.g_LangManager.GetControlContext(context, ref context);
                control6.Text = context;
            }
        }

        private void comScopePic_Paint(object sender, PaintEventArgs e)
        {
            // Draws into a bitmap first and copies it to the screen in one DrawImage call;
            // getScale runs before any drawing so a range change from the dialog shows on the next
            // paint.
            Bitmap bit = new Bitmap(m_nPageWidth, m_nPageHeight);
            Graphics g = Graphics.FromImage(bit);
            //刷新运动区域

            getScale();
            drawEdgePic(g);
            drawComLines(g);
            drawCurrentPoint(g);
            //从内存转到前台
            Graphics grf = e.Graphics;
            grf.DrawImage(bit, 0, 0);
            g.Dispose();
            bit.Dispose();
        }

        /// <summary>
        /// Marks the last polled axis position with a red 10-pixel circle and a short tick line to
        /// its right.
        /// </summary>
        private void drawCurrentPoint(Graphics graphic)
        {
            Pen pen = new Pen(Color.Red, 1);
            Point pt;
            pt = new Point();
            Point ptnext;
            ptnext = new Point();

            // Int32.Parse throws on anything but an integer, so this relies on the timer having
            // written only whole numbers into these boxes.
            double xPos = Int32.Parse(curXposText.Text);
            double yPos = Int32.Parse(curYposText.Text);

            // Pulse to pixel: with defaults, X pulse 0 gives (0 - (-2000)) / 5.88 = 340, the
            // horizontal centre.
            double xPlg = (xPos - m_posPageLeft) / m_xScale;
            double yPlg = (yPos - m_posPageBottom) / m_yScale;

            pt.X = (int)(m_duPageLeft + xPlg);
            // Y is subtracted from the bottom edge to flip axis-up into screen-down: Y pulse 0
            // gives 540 - 270 = 270.
            pt.Y = (int)(m_duPageBottom - yPlg);


            Rectangle rt;
            rt = new Rectangle();
            // A 10 by 10 box centred on the point, so DrawEllipse gives a circle of radius 5.
            rt.X = pt.X - 5;
            rt.Y = pt.Y - 5;
            rt.Width = 10;
            rt.Height = 10;
            ptnext.X = pt.X + 5;
            ptnext.Y = pt.Y;

            graphic.DrawEllipse(pen, rt);
            graphic.DrawLine(pen, pt, ptnext);
            pen.Dispose();
        }

        /// <summary>
        /// Draws every stored point in order, joined by green segments, which previews the path
        /// testMoving will take.
        /// </summary>
        private void drawComLines(Graphics graphic) //绘制比较点及线段
        {
            Pen pen = new Pen(Color.LimeGreen, 1);
            SolidBrush sb = new SolidBrush(Color.Yellow);
            string s = "0";
            Font font = new System.Drawing.Font("宋体", 9);
            for (int i = 0; i < m_comPtList.Count; i++)
            {
                double xPlg, yPlg;
                Point pt, ptbefore;
                pt = new Point();
                ptbefore = new Point();
                Rectangle rt;
                rt = new Rectangle();
                Point ptnext;
                ptnext = new Point();

                // Same pulse-to-pixel mapping as drawCurrentPoint, done per point.
                xPlg = (m_comPtList[i].X - m_posPageLeft) / m_xScale;
                yPlg = (m_comPtList[i].Y - m_posPageBottom) / m_yScale;
                pt.X = (int)(m_duPageLeft + xPlg);
                pt.Y = (int)(m_duPageBottom - yPlg);

                // The first point gets a radius-5 circle and the rest radius 3, so the start of
                // the path stands out.
                if (i == 0)
                {
                    rt.X = pt.X - 5;
                    rt.Y = pt.Y - 5;
                    rt.Width = 10;
                    rt.Height = 10;
                    ptnext.X = pt.X + 5;
                    ptnext.Y = pt.Y;
                }
                else
                {
                    rt.X = pt.X - 3;
                    rt.Y = pt.Y - 3;
                    rt.Width = 6;
                    rt.Height = 6;
                    ptnext.X = pt.X + 3;
                    ptnext.Y = pt.Y;
                }
                // Each point after the first is joined to the one before it, so n points give n-1
                // segments.
                if (i > 0)  //画线
                {
                    xPlg = (m_comPtList[i - 1].X - m_posPageLeft) / m_xScale;
                    yPlg = (m_comPtList[i - 1].Y - m_posPageBottom) / m_yScale;
                    ptbefore.X = (int)(m_duPageLeft + xPlg);
                    ptbefore.Y = (int)(m_duPageBottom - yPlg);

                    graphic.DrawLine(pen, ptbefore, pt);
                }

                graphic.DrawEllipse(pen, rt);
                graphic.DrawLine(pen, pt, ptnext);
                // The label is Point.ToString(), so it shows the pulse coordinates in the form
                // {X=..,Y=..} at the point's pixel position.
                s = m_comPtList[i].ToString();
                graphic.DrawString(s, font, sb, pt.X, pt.Y);//绘制数据

            }
            pen.Dispose();
            sb.Dispose();
            font.Dispose();
        }

        /// <summary>
        /// Draws a 10 by 10 white grid and labels each line with its pulse value, using the same
        /// scale the points use.
        /// </summary>
        private void drawEdgePic(Graphics graphic)
        {
            // Page size divided into tenths; with 680 x 540 the steps are 68 and 54 pixels.
            double xStep = m_duPageWidth / 10;
            double yStep = m_duPageHeight / 10;
            Pen pen = new Pen(Color.White, 1);
            string s = "0";
            Font font = new System.Drawing.Font("宋体", 9);
            SolidBrush sb = new SolidBrush(Color.Yellow);
            // Runs i = 1 to 9, drawing the nine inner lines; the outer edges get no line or label.
            for (int i = 1; i < 10; i++)
            {
                int xPos = (int)(xStep * i);
                int yPos = (int)(yStep * i);

                // Rounds half away from zero by hand, which also absorbs float error: i = 1 gives
                // 54 x 7.407 ≈ 400.0, which rounds to 400 even if the product comes out as
                // 399.9999.
                double ySum = yPos * m_yScale;
                double yDecimal = ySum - (int)ySum;
                int y = (int)ySum;

                if (ySum >= 0)
                {
                    if (Math.Abs(yDecimal) >= 0.5)
                        y++;
                }
                else
                {
                    if (Math.Abs(yDecimal) >= 0.5)
                        y--;
                }
                // Pixel rows count down from the top, so the label is top minus offset: 2000 - 400
                // = 1600 for the first row.
                y = m_posPageTop - y;

                s = y.ToString();
                //横向
                graphic.DrawLine(pen, new Point(0, yPos), new Point(m_nPageWidth, yPos));
                graphic.DrawString(s, font, sb, 0, yPos + 9);       //绘制数据


                double xSum = xPos * m_xScale;
                double xDecimal = xSum - (int)xSum;
                int x = (int)xSum;

                if (xSum >= 0)
                {
                    if (Math.Abs(xDecimal) >= 0.5)
                        x++;
                }
                else
                {
                    if (Math.Abs(xDecimal) >= 0.5)
                        x--;
                }
                // Columns count from the left edge: -2000 + 400 = -1600 for the first column at x
                // = 68.
                x = m_posPageLeft + x;

                s = x.ToString();
                //纵向
                graphic.DrawLine(pen, new Point(xPos, 0), new Point(xPos, m_nPageHeight));
                // X labels sit 20 pixels above the bottom edge and 5 pixels right of their line,
                // and Y labels sit 9 pixels below theirs.
                graphic.DrawString(s, font, sb, xPos + 5, m_nPageHeight - 20);      //绘制数据

            }
            pen.Dispose();
            sb.Dispose();
            font.Dispose();
        }


        /// <summary>
        /// Worked through with the defaults: scales 4000/680 and 4000/540, left -2000, bottom
        /// -2000, top 2000, right 2000; the picture is assumed to be sized already, because a zero
        /// width would give an infinite scale.
        /// </summary>
        private void getScale()
        {
            m_xScale = (m_xMinus + m_xPlus) / m_duPageWidth;
            m_yScale = (m_yMinus + m_yPlus) / m_duPageHeight;
            m_posPageLeft = -m_xMinus;
            m_posPageBottom = -m_yMinus;
            m_posPageTop = m_yPlus;
            m_posPageRight = m_xPlus;
        }

        /// <summary>
        /// Copies the four ranges into the dialog and takes them back only when it returns OK; the
        /// repaint runs either way, and the new scale is applied inside Paint.
        /// </summary>
        private void drawParaBtn_Click(object sender, EventArgs e)
        {
            coordinateSetForm dlg = new coordinateSetForm();
            dlg.m_xPlus = m_xPlus;
            dlg.m_xMinus = m_xMinus;
            dlg.m_yPlus = m_yPlus;
            dlg.m_yMinus = m_yMinus;
            if (dlg.ShowDialog() == System.Windows.Forms.DialogResult.OK)
            {
                m_xPlus = dlg.m_xPlus;
                m_xMinus = dlg.m_xMinus;
                m_yPlus = dlg.m_yPlus;
                m_yMinus = dlg.m_yMinus;

            }
            // Invalidate only queues a repaint; getScale picks up the new ranges when Paint runs.
            comScopePic.Invalidate();
        }

        /// <summary>
        /// Tests whether a pulse-space point falls in the box around any stored point; the boxes
        /// use the same ±5 and ±3 sizes as the drawn circles, but here they are measured in pulses,
        /// not pixels.
        /// </summary>
        private bool pointIn(Point point)
        {
            for (int i = 0; i < m_comPtList.Count; i++)
            {
                Rectangle rt = new Rectangle();
                // Rectangle.Contains is half-open, so for the first point at X = 100, clicks
                // mapping to 95 through 104 count as hits and 105 does not.
                if (i == 0)
                {
                    rt.X = m_comPtList[i].X - 5;
                    rt.Y = m_comPtList[i].Y - 5;
                    rt.Width = 10;
                    rt.Height = 10;
                    if (rt.Contains(point))
                        return true;
                }
                else
                {
                    rt.X = m_comPtList[i].X - 3;
                    rt.Y = m_comPtList[i].Y - 3;
                    rt.Width = 6;
                    rt.Height = 6;
                    if (rt.Contains(point))
                        return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Handles only left clicks: it converts the click to pulses, shows it, adds it unless it
        /// falls near an existing point, and starts drag repainting.
        /// </summary>
        private void comScopePic_MouseDown(object sender, MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Left)
            {
                Point pt = new Point(e.X, e.Y);//从界面获得的坐标

                Point pt2;//传输时候的坐标
                pt2 = new Point();

                // Pixel to pulse, the inverse of the drawing map: click (340, 270) gives (340 x
                // 5.88, 270 x 7.41) = (2000, 2000), and adding the left and bottom edges gives
                // pulse (0, 0).
                double xPlg = (e.X - m_duPageLeft) * m_xScale;//单位转换：像素-脉冲
                double yPlg = (m_duPageBottom - e.Y) * m_yScale;

                // The cast truncates toward zero, so a raw value of -0.6 pulses is stored as 0;
                // the point is stored slightly off the exact inverse of where it is drawn.
                pt2.X = (int)(m_posPageLeft + xPlg);
                pt2.Y = (int)(m_posPageBottom + yPlg);
                // The selected-position boxes update even when the click is rejected as a
                // duplicate below.
                selectXposTextBox.Text = pt2.X.ToString();
                selectYposTextBox.Text = pt2.Y.ToString();

                // A click near an existing point is treated as selecting it rather than adding a
                // second point there.
                if (!pointIn(pt2))
                {
                    // Locked because testMoving may be copying the list on the worker thread at
                    // the same moment.
                    lock (m_comPtList) m_comPtList.Add(pt2);
                }

                // Set even when no point was added, so dragging after any left press keeps the
                // picture repainting.
                m_bMove = true;     //鼠标已经按下
                comScopePic.Invalidate();

            }
        }

        //鼠标移动时候
        private void comScopePic_MouseMove(object sender, MouseEventArgs e)
        {
            // Only repaints; dragging does not move stored points.
            if (m_bMove)
            {
                comScopePic.Invalidate();
            }

        }

        //鼠标弹起时
        private void comScopePic_MouseUp(object sender, MouseEventArgs e)
        {
            // Clears the drag flag so later moves without a pressed button cause no repaints.
            if (m_bMove)
            {
                m_bMove = false;
                comScopePic.Invalidate();

            }

        }

        //定时器
        private void workTimer_Tick(object sender, EventArgs e) // 定时器函数
        {
            // A card index of -1 skips all polling, so the display boxes keep their last values.
            if (m_cardNo == (-1))
            {
                return;
            }

            long outValue = 0;
            ushort cardNo = (ushort)m_cardNo;
            // The output combo index is taken as the bit number to test below.
            ushort outBit = (ushort)outPutCombox.SelectedIndex;
            // For the LTDMC family, port 0 is read and the chosen bit is picked out below; the
            // latch-flag and input reads return values that are not kept.
            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00"
                || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00"
                || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401" || m_cardType == "DMC5401")
            {
                CardFunction.m_LTDMC.get_latch_flag(cardNo, 0);
                outValue = CardFunction.m_LTDMC.read_outport(cardNo, 0);
                CardFunction.m_LTDMC.read_inport(cardNo, 0);
            }
            // These card types receive the combo index as the second argument of read_outport,
            // unlike the LTDMC branch which always passes 0.
            if (m_cardType == "DMC2410C")
            {
                CardFunction.m_2410C.get_latch_flag(cardNo, 0);
                outValue = CardFunction.m_2410C.read_outport(cardNo, outBit);
                CardFunction.m_2410C.read_inport(cardNo, 0);
            }

            if (m_cardType == "DMC5480")
            {
                CardFunction.m_5480.get_latch_flag(cardNo, 0);
                outValue = CardFunction.m_5480.read_outport(cardNo, outBit);
                CardFunction.m_5480.read_inport(cardNo, 0);
            }
            // The bit is tested with a long shift: for index 5 the mask is 32, so an output word
            // of 0x20 gives a nonzero result and shows led_down.
            if ((outValue & ((long)1 << outBit)) == 0)
            {
                outputStatus.BackgroundImage = global::FenroFen.Properties.Resources.led_up;
            }
            else
            {
                outputStatus.BackgroundImage = global::FenroFen.Properties.Resources.led_down;
            }
            //  ******************坐标信息显示***************************************  

            int axisX = axisXcombo.SelectedIndex;
            // Combo indices are used directly as axis numbers, matching the 0-based items Load
            // adds.
            int axisY = axisYcombo.SelectedIndex;
            int outNo = outPutCombox.SelectedIndex;
            int[] iCurpoint = new int[2];
            int[] curPoint = new int[2];
            int iRunned = 0;//已经比较点数
            int iRemain = 0;//剩下比较点数
            long xPos = 0;
            long yPos = 0;
            long xMtrPos = 0;
            long yMtrPos = 0;
            int xStatus = 0;
            int yStatus = 0;
            // These are the values shown last time; comparing them with fresh card readings below
            // decides whether to rewrite the boxes.
            string str = curXposText.Text;
            xPos = Int64.Parse(str);
            str = curYposText.Text;
            yPos = Int64.Parse(str);
            str = comXposText.Text;
            curPoint[0] = Int32.Parse(str);
            str = comYposText.Text;
            curPoint[1] = Int32.Parse(str);


            // Only this card family reports the current compare point and the run and remain
            // counts; for the other types iCurpoint stays {0,0} and both counts stay 0.
            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00"
              || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00"
              || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401" || m_cardType == "DMC5401")
            {
                xMtrPos = CardFunction.m_LTDMC.get_position(cardNo, (ushort)axisX);
                yMtrPos = CardFunction.m_LTDMC.get_position(cardNo, (ushort)axisY);
                xStatus = CardFunction.m_LTDMC.check_done(cardNo, (ushort)axisX);
                yStatus = CardFunction.m_LTDMC.check_done(cardNo, (ushort)axisY);

                CardFunction.m_LTDMC.compare_get_current_point_extern(cardNo, iCurpoint);
                CardFunction.m_LTDMC.compare_get_points_runned_extern(cardNo, ref iRunned);
                CardFunction.m_LTDMC.compare_get_points_remained_extern(cardNo, ref iRemain);
            }
            if (m_cardType == "DMC2410C")
            {
                xMtrPos = CardFunction.m_2410C.get_position(cardNo, (ushort)axisX);
                yMtrPos = CardFunction.m_2410C.get_position(cardNo, (ushort)axisY);
                xStatus = CardFunction.m_2410C.check_done(cardNo, (ushort)axisX);
                yStatus = CardFunction.m_2410C.check_done(cardNo, (ushort)axisY);
            }
            if (m_cardType == "DMC5480")
            {
                xMtrPos = CardFunction.m_5480.get_position(cardNo, (ushort)axisX);
                yMtrPos = CardFunction.m_5480.get_position(cardNo, (ushort)axisY);
                xStatus = CardFunction.m_5480.check_done(cardNo, (ushort)axisX);
                yStatus = CardFunction.m_5480.check_done(cardNo, (ushort)axisY);
            }


            int refresh = 0;
            // Rewrites happen only when a position or the current compare point changed, which
            // avoids setting the same text every 10 ms.
            if (xMtrPos != xPos || yMtrPos != yPos || curPoint[0] != iCurpoint[0] || curPoint[1] != iCurpoint[1])
            {
                refresh = 1;
            }
            if (refresh == 1)
            {

                curXposText.Text = xMtrPos.ToString();
                curYposText.Text = yMtrPos.ToString();
                comXposText.Text = iCurpoint[0].ToString();
                comYposText.Text = iCurpoint[1].ToString();
                // The run and remain counts are written only inside this branch, so a change in
                // those counts alone does not show until a position or compare point also changes.
                runnedPointTextBox.Text = iRunned.ToString();
                remainPointTextBox.Text = iRemain.ToString();
                refresh = 0;
            }
            // check_done returning 0 selects led_up and any other value selects led_down; the Y
            // axis below follows the same rule.
            if (xStatus == 0)
            {
                xStatusPic.BackgroundImage = global::FenroFen.Properties.Resources.led_up;
            }
            else
            {
                xStatusPic.BackgroundImage = global::FenroFen.Properties.Resources.led_down;
            }
            if (yStatus == 0)
            {
                yStatusPic.BackgroundImage = global::FenroFen.Properties.Resources.led_up;
            }
            else
            {
                yStatusPic.BackgroundImage = global::FenroFen.Properties.Resources.led_down;
            }

            // Repaints on every tick, so the red cursor follows the axes about 100 times a second
            // even when nothing is dragged.
            comScopePic.Invalidate();

        }

        /// <summary>
        /// Worker-thread body started by startBtn_Click: it reads settings, snapshots the points,
        /// moves to the first point, loads the compare points, then moves along the rest by line or
        /// arc and ends by aborting its own thread.
        /// </summary>
        public void testMoving()
        {
            m_comedPtList.Clear();
            int moveType = 0;

            // The selection is compared with freshly translated strings, so the texts Load added
            // must come through the same language manager to match; if neither matches, moveType
            // stays 0 unless one of the literal checks below matches.
            string s = (string)moveTypeCombo.SelectedItem;
            string context4 = "直线插补";
            GlobalVariables.g_LangManager.GetControlContext(context4, ref context4);
            if (s == context4)
            {
                moveType = 0;
            }
            context4 = "圆弧插补";
            GlobalVariables.g_LangManager.GetControlContext(context4, ref context4);
            if (s == context4)
            {
                moveType = 1;
            }

            if (s == "PTT")
            {
                moveType = 2;
            }

            if (s == "PTT")
            {
                moveType = 3;

            }

            if (s == "PVT")
            {
                moveType = 4;
            }

            if (s == "PVTS")
            {
                moveType = 5;
            }

            if (s == "PTS")
            {
                moveType = 6;
            }

            //均在线程内，防止线程中循环死机
            if (m_cardNo == (-1))
            {
                return;
            }

            ushort cardNo = (ushort)m_cardNo;
            int axisX = axisXcombo.SelectedIndex;
            int axisY = axisYcombo.SelectedIndex;
            int outNo = outPutCombox.SelectedIndex;
            // Coordinate system 0 (mode) is used for every interpolated move and done check, and
            // crd = 1 is passed to each motion call.
            ushort crd = 1;
            ushort mode = 0;
            ushort[] axisList;
            ushort dimension = 2;
            int[] pos;
            double[] position;
            int[] mid_pos;
            ushort[] cmpSource;
            Point oldPoint;
            oldPoint = new Point();
            double speed = 0;
            double turnSpeed = 0;
            double moveAccTime = 0.001;
            // Parsed here only to validate; speed is parsed again before each move, so wheel edits
            // made during a run take effect on the next segment.
            try
            {
                speed = Double.Parse(moveSpeedTextBox.Text);         //运动时的速度
                turnSpeed = Double.Parse(TurnSpeedTextBox.Text);     //拐点速度
                moveAccTime = Double.Parse(accTime.Text);            //加减速时间
            }
            catch
            {
                string context = "数据输入错误";
                string context1 = "提示";
                GlobalVariables.g_LangManager.GetPromptContext(context, ref context);
                GlobalVariables.g_LangManager.GetPromptContext(context1, ref context1);
                MessageBox.Show(context, context1);
                // Clearing the flag lets the user press start again after fixing the input.
                m_bComMove = false;
                return;
            }
            double endSpeed = 1000.0;
            double smooth = 0.0;
            // Two different axes are needed for a 2-D move; after the message, Abort is called on
            // the worker's own thread, so the run ends here.
            if (axisX == axisY)
            {
                string context = "请选择不同的两个轴";
                string context1 = "提示";
                GlobalVariables.g_LangManager.GetPromptContext(context, ref context);
                GlobalVariables.g_LangManager.GetPromptContext(context1, ref context1);
                MessageBox.Show(context, context1);
                m_bComMove = false;
                myThread.Abort();
            }
            int iMain = 0;
            int jIndex = 0;
            ushort xStatus = 0;
            ushort yStatus = 0;
            List<Point> ptList;
            // Copied under the lock so clicks or a clear during the run do not change the list
            // being enumerated.
            lock (m_comPtList)
            {
                ptList = new List<Point>(m_comPtList);
            }
            foreach (Point pt in ptList)
            {
                jIndex++;

                // Only the first point does the setup: move there, then load the compare buffer
                // with all points measured from the position reached.
                if (jIndex == 1)
                {
                    axisList = new ushort[2];

                    axisList[0] = (ushort)axisX;
                    axisList[1] = (ushort)axisY;
                    pos = new int[2];
                    pos[0] = (int)pt.X;
                    pos[1] = (int)pt.Y;
                    position = new double[2];
                    position[0] = (double)pt.X;
                    position[1] = (double)pt.Y;
                    dimension = 2;
                    if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00"
                        || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00"
                        || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401" || m_cardType == "DMC5401")
                    {
                        // moveSpeedTextBox must hold a number here; the earlier try block does not
                        // cover this parse.
                        speed = Double.Parse(moveSpeedTextBox.Text);

                        // Sets the vector speed profile for coordinate system 0, with start and
                        // stop speeds 0 and moveAccTime used for both ramps.
                        iMain = CardFunction.m_LTDMC.set_vector_profile_multicoor(cardNo, mode, 0, 0, speed, moveAccTime, moveAccTime, 0);
                        // The 3xxx cards and the 5410 take integer pulse targets through
                        // line_multicoor; the other family members take doubles through line_unit.
                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00"
                       || m_cardType == "DMC3410" || m_cardType == "DMC5410")
                        {
                            iMain = CardFunction.m_LTDMC.line_multicoor(cardNo, mode, dimension, axisList, pos, crd);
                        }
                        else
                        {
                            iMain = CardFunction.m_LTDMC.line_unit(cardNo, mode, dimension, axisList, position, crd);
                        }

                        // Polls every millisecond until the coordinate system reports done, so the
                        // compare points below are loaded only after the axes reach the first
                        // point.
                        while (CardFunction.m_LTDMC.check_done_multicoor(cardNo, mode) == 0)
                        {
                            Thread.Sleep(1);
                        }

                    }
                    if (m_cardType == "DMC2410C")
                    {
                        speed = Double.Parse(moveSpeedTextBox.Text);

                        // This card passes 1000 in the slot that the LTDMC call fills with
                        // moveAccTime.
                        iMain = CardFunction.m_2410C.set_vector_profile_multicoor(cardNo, mode, 0, 0, speed, moveAccTime, 1000, 0);
                        iMain = CardFunction.m_2410C.line_multicoor(cardNo, mode, dimension, axisList, pos, crd);

                        xStatus = CardFunction.m_2410C.check_done(cardNo, (ushort)axisX);
                        yStatus = CardFunction.m_2410C.check_done(cardNo, (ushort)axisY);
                        // Waits until both axes report done, polling each axis every millisecond.
                        while (xStatus == 0 || yStatus == 0)
                        {
                            Thread.Sleep(1);
                            xStatus = CardFunction.m_2410C.check_done(cardNo, (ushort)axisX);
                            yStatus = CardFunction.m_2410C.check_done(cardNo, (ushort)axisY);
                        }
                    }
                    if (m_cardType == "DMC5480")
                    {
                        speed = Double.Parse(moveSpeedTextBox.Text);

                        iMain = CardFunction.m_5480.set_vector_profile_multicoor(cardNo, mode, 0, 0, speed, moveAccTime, 1000, 0);
                        iMain = CardFunction.m_5480.line_multicoor(cardNo, mode, dimension, axisList, pos, crd);

                        xStatus = CardFunction.m_5480.check_done(cardNo, (ushort)axisX);
                        yStatus = CardFunction.m_5480.check_done(cardNo, (ushort)axisY);
                        while (xStatus == 0 || yStatus == 0)
                        {
                            Thread.Sleep(1);
                            xStatus = CardFunction.m_5480.check_done(cardNo, (ushort)axisX);
                            yStatus = CardFunction.m_5480.check_done(cardNo, (ushort)axisY);
                        }
                    }
                    //***************启动设置***************************      
                    ushort enable = 1;         //规划器准备就绪，开始处理数据
                    // Passed with enable = 1 to compare_set_config_extern after the buffer is
                    // cleared.
                    ushort startMode = 0;      //默认为0，1 表示等待软件手动触发         
                    // A fixed 3 is passed in the outBit slot of compare_add_point_extern for every
                    // point, independent of the output combo.
                    ushort outBit = 3;//缓启动模式输出点的点数   128 组
                    // Despite the name, this holds the output-port combo index and is passed as
                    // the last argument of compare_add_point_extern; cmpSourceCombo is not read.
                    ushort compareSource = (ushort)outPutCombox.SelectedIndex;

                    if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00"
                        || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00"
                        || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401" || m_cardType == "DMC5401")
                    {
                        // The buffer is cleared before configuring, so points from an earlier run
                        // are gone before the new ones are added.
                        iMain = CardFunction.m_LTDMC.compare_clear_points_extern(cardNo);
                        iMain = CardFunction.m_LTDMC.compare_set_config_extern(cardNo, enable, startMode);
                        // Directions are measured from the real position after the first move, so
                        // the first point's entry compares against roughly itself and gets 0 on
                        // both axes.
                        oldPoint.X = CardFunction.m_LTDMC.get_position(cardNo, axisList[0]);
                        oldPoint.Y = CardFunction.m_LTDMC.get_position(cardNo, axisList[1]);
                        foreach (Point ptm in ptList)
                        {
                            cmpSource = new ushort[2];
                            // Each axis gets 1 when the target is greater than the previous point
                            // and 0 otherwise: from (0,0) to (100,-50) gives {1,0}, and equal
                            // coordinates give 0.
                            if (ptm.X > oldPoint.X)
                            {
                                cmpSource[0] = 1;
                            }
                            else
                            {
                                cmpSource[0] = 0;
                            }
                            if (ptm.Y > oldPoint.Y)
                            {
                                cmpSource[1] = 1;
                            }
                            else
                            {
                                cmpSource[1] = 0;
                            }
                            // Every point in the snapshot is added, the first one included, and a
                            // nonzero return shows a message but does not stop the loop.
                            iMain = CardFunction.m_LTDMC.compare_add_point_extern(cardNo, axisList, new int[] { (int)ptm.X, (int)ptm.Y }, cmpSource, outBit, compareSource);
                            if (iMain != 0)
                                MessageBox.Show("比较点添加失败");
                            // Chains the direction test so each point is compared with the one
                            // before it in list order.
                            oldPoint = ptm;
                        }

                    }

                }

                // Only moveType 0 (line) and 1 (arc) have branches; any other value leaves the
                // axes where they are. The first point also goes through here, so it gets a second
                // move to where the axes already are.
                switch (moveType)
                {
                    case 0:
                        {
                            // Waits for any motion still running, which matters for the DMC5480
                            // because its move below returns without waiting; the DMC2410C has no
                            // branch in this switch, so only its first move runs.
                            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00"
                                || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00"
                                || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401" || m_cardType == "DMC5401")
                            {
                                while (CardFunction.m_LTDMC.check_done_multicoor(cardNo, mode) == 0)
                                {
                                    Thread.Sleep(1);
                                }
                            }
                            if (m_cardType == "DMC5480")
                            {
                                xStatus = CardFunction.m_5480.check_done(cardNo, (ushort)axisX);
                                yStatus = CardFunction.m_5480.check_done(cardNo, (ushort)axisY);
                                while (xStatus == 0 || yStatus == 0)
                                {
                                    Thread.Sleep(1);
                                    if (m_cardType == "DMC5480")
                                    {
                                        xStatus = CardFunction.m_5480.check_done(cardNo, (ushort)axisX);
                                        yStatus = CardFunction.m_5480.check_done(cardNo, (ushort)axisY);
                                    }
                                }
                            }

                            // The target arrays are rebuilt for each point because the arc branch
                            // may change them.
                            pos = new int[2];
                            pos[0] = (int)pt.X;
                            pos[1] = (int)pt.Y;
                            position = new double[2];
                            position[0] = (double)pt.X;
                            position[1] = (double)pt.Y;
                            dimension = 2;
                            axisList = new ushort[2];
                            axisList[0] = (ushort)axisX;
                            axisList[1] = (ushort)axisY;

                            // Read again each segment so a speed changed by the mouse wheel
                            // applies to this move.
                            speed = Double.Parse(moveSpeedTextBox.Text);

                            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00"
                                || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00"
                                || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401" || m_cardType == "DMC5401")
                            {
                                iMain = CardFunction.m_LTDMC.set_vector_profile_multicoor(cardNo, mode, 0, 0, speed, moveAccTime, moveAccTime, 0);
                                if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00"
                                || m_cardType == "DMC3410" || m_cardType == "DMC5410")
                                {
                                    iMain = CardFunction.m_LTDMC.line_multicoor(cardNo, mode, dimension, axisList, pos, crd);
                                }
                                else
                                {
                                    iMain = CardFunction.m_LTDMC.line_unit(cardNo, mode, dimension, axisList, position, crd);
                                }

                                while (CardFunction.m_LTDMC.check_done_multicoor(cardNo, mode) == 0)
                                {
                                    Thread.Sleep(1);
                                }

                            }

                            // The DMC5480 move is only started here; the wait at the top of the
                            // next iteration holds the next command until it completes.
                            if (m_cardType == "DMC5480")
                            {
                                iMain = CardFunction.m_5480.set_vector_profile_multicoor(cardNo, mode, 0, 0, speed, moveAccTime, 1000, 0);
                                iMain = CardFunction.m_5480.line_multicoor(cardNo, mode, dimension, axisList, pos, crd);
                            }

                            break;
                        }
                    // Builds a move from the current position to the point, passing the midpoint
                    // of that pair as the extra point for arc_move_multicoor.
                    case 1:
                        {
                            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00"
                                || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00"
                                || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401" || m_cardType == "DMC5401")
                            {
                                xStatus = CardFunction.m_LTDMC.check_done(cardNo, (ushort)axisX);
                                yStatus = CardFunction.m_LTDMC.check_done(cardNo, (ushort)axisY);
                                while (CardFunction.m_LTDMC.check_done_multicoor(cardNo, mode) == 0)
                                {
                                    Thread.Sleep(1);

                                }
                            }
                            if (m_cardType == "DMC5480")
                            {
                                xStatus = CardFunction.m_5480.check_done(cardNo, (ushort)axisX);
                                yStatus = CardFunction.m_5480.check_done(cardNo, (ushort)axisY);
                                while (xStatus == 0 || yStatus == 0)
                                {
                                    Thread.Sleep(1);
                                    if (m_cardType == "DMC5480")
                                    {
                                        xStatus = CardFunction.m_5480.check_done(cardNo, (ushort)axisX);
                                        yStatus = CardFunction.m_5480.check_done(cardNo, (ushort)axisY);
                                    }
                                }
                            }
                            int x;
                            int y;
                            x = 0;
                            y = 0;
                            mid_pos = new int[2];
                            pos = new int[2];
                            pos[0] = (int)pt.X;
                            pos[1] = (int)pt.Y;
                            dimension = 2;
                            axisList = new ushort[2];
                            axisList[0] = (ushort)axisX;
                            axisList[1] = (ushort)axisY;
                            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00"
                                || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00"
                                || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401" || m_cardType == "DMC5401")
                            {
                                // The start of this segment is read from the card, not taken from
                                // the previous list entry.
                                x = CardFunction.m_LTDMC.get_position(cardNo, axisList[0]);
                                y = CardFunction.m_LTDMC.get_position(cardNo, axisList[1]);
                            }
                            if (m_cardType == "DMC5480")
                            {
                                x = CardFunction.m_5480.get_position(cardNo, axisList[0]);
                                y = CardFunction.m_5480.get_position(cardNo, axisList[1]);
                            }
                            // Keeps start + end even so the midpoint halves exactly: from (0,0) to
                            // (101,50), the target becomes (102,50) and the midpoint (51,25); the
                            // target itself moves by one pulse.
                            if((x+pos[0])%2 != 0)
                            {
                                pos[0] = pos[0] + 1;
                            }
                            if ((y + pos[1]) % 2 != 0)
                            {
                                pos[1] = pos[1] + 1;
                            }
                            // The midpoint of the start and the adjusted target, which lies on the
                            // straight line between them.
                            mid_pos[0] = (x + pos[0]) / 2;
                            mid_pos[1] = (y + pos[1]) / 2;

                            speed = Double.Parse(moveSpeedTextBox.Text);

                            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00"
                                || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00"
                                || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401" || m_cardType == "DMC5401")
                            {
                                iMain = CardFunction.m_LTDMC.set_vector_profile_multicoor(cardNo, mode, 0, 0, speed, moveAccTime, moveAccTime, 0);
                                // Uses the same speed profile as the line move; the LTDMC branch
                                // waits for completion, while the DMC5480 branch below relies on
                                // the next iteration's wait.
                                iMain = CardFunction.m_LTDMC.arc_move_multicoor(cardNo, mode, axisList, pos, mid_pos, 1, crd);

                                while (CardFunction.m_LTDMC.check_done_multicoor(cardNo, mode) == 0)
                                {
                                    Thread.Sleep(1);
                                }
                            }
                            if (m_cardType == "DMC5480")
                            {
                                iMain = CardFunction.m_5480.set_vector_profile_multicoor(cardNo, mode, 0, 0, speed, moveAccTime, 1000, 0);
                                iMain = CardFunction.m_5480.arc_move_multicoor(cardNo, mode, axisList, pos, mid_pos, 1, crd);
                            }

                            break;
                        }
                }
            }
            // Clears the run flag before Abort, since Abort ends the thread and nothing after it
            // runs.
            m_bComMove = false;
            myThread.Abort();
        }

        /// <summary>
        /// Starts a run only when none is active; each run gets a new thread and m_rollScale starts
        /// again at 1.
        /// </summary>
        private void startBtn_Click(object sender, EventArgs e)
        {
            if (!m_bComMove)
            {
                m_rollScale = 1.0;
                m_bComMove = true;
                myThread = new Thread(new ThreadStart(testMoving));
                // The worker busy-waits with 1 ms sleeps, so its priority affects how fast it sees
                // each move finish.
                myThread.Priority = ThreadPriority.Highest;
                myThread.Start();
            }
        }

        /// <summary>
        /// Aborts the worker, clears the run flag and then issues an emergency stop for the
        /// selected card type.
        /// </summary>
        private void stopBtn_Click(object sender, EventArgs e)
        {
            if (myThread != null)
                myThread.Abort();
            // The flag is cleared before the card index check, so start works again even when no
            // card is connected.
            m_bComMove = false;
            //均在线程内，防止线程中循环死机

            if (m_cardNo == (-1))
            {
                return;
            }
            ushort cardNo = (ushort)m_cardNo;
            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00"
                || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00"
                || m_cardType == "DMC3410" || m_cardType == "DMC5410" ||m_cardType == "DMC5801" || m_cardType == "DMC5401" || m_cardType == "DMC5401")
            {
                // Each card type has its own emergency stop; a type that matches no branch gets no
                // stop command.
                CardFunction.m_LTDMC.emg_stop(cardNo);
            }
            if (m_cardType == "DMC2410C")
            {
                CardFunction.m_2410C.emg_stop(cardNo);
            }
            if (m_cardType == "DMC5480")
            {
                CardFunction.m_5480.emg_stop(cardNo);

            }
        }

        /// <summary>
        /// Empties the point list under the same lock testMoving uses, then repaints; the card's
        /// compare buffer is not touched.
        /// </summary>
        private void clearBtn_Click(object sender, EventArgs e)
        {
            lock (m_comPtList) m_comPtList.Clear();
            comScopePic.Invalidate();
        }

        /// <summary>
        /// Changes the speed text by about 5% per wheel step, only while a run is active;
        /// testMoving reads that text before each segment.
        /// </summary>
        public void scope_MouseWheel(object sender, MouseEventArgs e)
        {
            if (m_bComMove)
            {
                // Int32.Parse needs a whole-number speed text; the values written back below are
                // always whole numbers.
                int iTempSpeed = Int32.Parse(moveSpeedTextBox.Text);
                double accValue = 0;
                if (e.Delta > 0)
                {

                    // The 5% step is used only when it exceeds 1: 1000 becomes 1050, but 10 (5% =
                    // 0.5) becomes 11, so small speeds still grow.
                    accValue = 0.05 * iTempSpeed;
                    if (accValue > 1.0)
                    {
                        iTempSpeed = (int)(iTempSpeed * 1.05);
                    }
                    else
                        iTempSpeed = iTempSpeed + 1;
                    m_rollScale *= 1.05;
                }
                else
                {
                    // Truncation after 0.95 always lowers the value, so 1000 gives 950, and the
                    // floor of 1 stops 1 from reaching 0.
                    iTempSpeed = (int)(iTempSpeed * 0.95);
                    m_rollScale *= 0.95;
                    if (iTempSpeed < 1) iTempSpeed = 1;
                }
                // Written as an integer, so the next wheel step and the next segment both parse a
                // whole number.
                moveSpeedTextBox.Text = iTempSpeed.ToString();
            }
        }

        /// <summary>
        /// Moves keyboard focus to the scope picture after each X-axis change.
        /// </summary>
        private void axisXcombo_SelectedIndexChanged(object sender, EventArgs e)
        {
            comScopePic.Focus();
        }

        /// <summary>
        /// Opens motionHelp.chm from a relative path at the keyword index entry for this page.
        /// </summary>
        private void helpBtn_Click(object sender, EventArgs e)
        {
            string path = "motionHelp.chm";
            Help.ShowHelp(this, path, HelpNavigator.KeywordIndex, "辅助功能-二轴位置比较");
        }

        /// <summary>
        /// Pairs a point with a runned flag; both fields are private and are set only by the
        /// constructor.
        /// </summary>
        private class PointEx
        {
            private bool bRunned;
            private Point pt = new Point();

            public PointEx()
            {
                pt = new Point();
                bRunned = false;
            }
        }
    }
}
