using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;

namespace FenroFen
{
    /// <summary>
    /// 功能 : 示波器, 每隔 m_sampDis 毫秒读取控制卡各轴的速度, 在 m_rangeTimeMin 毫秒的时间窗内画速度-时间曲线,
    /// 画满一屏后从头重画。显示的轴为运动测试中选中的轴(单轴运动: 配置类型5, 多轴运动: 配置类型7)。
    /// </summary>
    public class scope : System.Windows.Forms.Form
    {
        /// <summary>
        /// 创建窗口时的当前配置表
        /// </summary>
        System.Data.DataTable m_table = FenroFen.mainForm.m_tableList[mainForm.m_curindex];

        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.PictureBox scopeBox;
        private System.Windows.Forms.Timer workTimer;
        private System.Windows.Forms.ContextMenuStrip rightClickMenu;
        private System.Windows.Forms.ToolStripMenuItem alwaysShow;

        public int m_cardNo = -1;                  //卡号, -1 未连接
        public int m_moveType = 1;                 //1: 单轴运动 2: 多轴运动
        public double m_sampDis = 10;              //采样间隔 ms
        public double m_rangeTimeMin = 4000;       //时间窗 ms
        double m_rangeSpeedMin = 1000;             //速度坐标的最小范围 pulse/s

        string m_cardType = "";                    //卡型号, 取自配置表
        int m_totalAxisNum = 2;                    //总轴数, 取自配置表

        float m_yScale = 1.0f;                     //物理坐标系单位到窗体坐标系单位的变换倍率Y方向
        float m_xScale = 1.0f;                     //物理坐标系单位到窗体坐标系单位的变换倍率X方向
        double m_minDis = 50;                      //坐标刻度线之间的最小距离

        System.Drawing.PointF m_drawOrgPt = new System.Drawing.PointF(0, 0);   //画图时的坐标原点

        int m_xDisLeft = 50;                       //左右边距
        int m_yDisLeft = 20;                       //上下边距
        int m_nPageWidth;
        int m_nPageHeight;
        double m_duPageWidth;
        double m_duPageHeight;
        double m_duPageLeft;
        double m_duPageBottom;
        double m_duPageTop;
        double m_duPageRight;

        // 采样数据, 按轴交错存放: 第 i 个数属于第 i % m_totalAxisNum 轴
        List<double> m_speedData = new List<double>();
        List<double> m_timeData = new List<double>();
        double m_rangeSpeed = 0;                   //最大速度(绝对值)
        double m_lastTime = 0;                     //上次采样时间
        Stopwatch m_watch = new Stopwatch();

        System.Drawing.Pen mypen = new System.Drawing.Pen(System.Drawing.Color.Red, 1.0f);

        /// <summary>
        /// 构造函数
        /// </summary>
        public scope()
        {
            InitializeComponent();
        }

        private void scope_Load(object sender, System.EventArgs e)
        {
            alwaysShow.Checked = true;

            // 卡型号和轴数取自配置表的类型0行
            foreach (DataRow row in m_table.Rows)
            {
                if (row["配置类型"].ToString() == "0")
                {
                    m_cardType = row["配置名称"].ToString();
                    m_totalAxisNum = int.Parse(row["轴数"].ToString());
                    if (m_totalAxisNum < 2)
                    {
                        m_totalAxisNum = 2;
                    }
                }
            }

            scopeBox_Resize(scopeBox, EventArgs.Empty);

            m_watch.Start();
            m_lastTime = -m_sampDis;
            workTimer.Interval = 10;
            workTimer.Start();

            setString();
        }

        private void setString()
        {
            string str = this.Text;
            GlobalVariables.g_LangManager.GetDlgContext(str, ref str);
            this.Text = str;
        }

        private void scope_FormClosed(object sender, System.Windows.Forms.FormClosedEventArgs e)
        {
            workTimer.Stop();
            GlobalVariables.m_bScope = false;
        }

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

        /// <summary>
        /// 定时采样并刷新
        /// </summary>
        private void workTimer_Tick(object sender, System.EventArgs e)
        {
            double time = m_watch.Elapsed.TotalMilliseconds;
            // 画满一屏, 从头开始
            if (time > m_rangeTimeMin)
            {
                m_speedData.Clear();
                m_timeData.Clear();
                m_watch.Reset();
                m_watch.Start();
                time = 0;
                m_lastTime = -m_sampDis;
            }
            if (time - m_lastTime >= m_sampDis && m_cardNo != -1)
            {
                ushort cardNo = (ushort)m_cardNo;
                for (int axis = 0; axis < m_totalAxisNum; axis++)
                {
                    double speed = 0;
                    if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00"
                     || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00"
                     || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                    {
                        speed = CardFunction.m_LTDMC.read_current_speed(cardNo, (ushort)axis);
                    }
                    if (m_cardType == "DMC2410C")
                    {
                        speed = CardFunction.m_2410C.read_current_speed(cardNo, (ushort)axis);
                    }
                    if (m_cardType == "DMC5480")
                    {
                        speed = CardFunction.m_5480.read_current_speed(cardNo, (ushort)axis);
                    }
                    if (m_cardType == "DMC1C80")
                    {
                        speed = CardFunction.m_1C80.read_current_speed(cardNo, (ushort)axis);
                    }
                    m_speedData.Add(speed);
                    m_timeData.Add(time);
                    m_rangeSpeed = Math.Max(m_rangeSpeed, Math.Abs(speed));
                }
                m_lastTime = time;
            }
            scopeBox.Invalidate();
        }

        private void scopeBox_Paint(object sender, System.Windows.Forms.PaintEventArgs e)
        {
            Graphics g = e.Graphics;

            // 原点在左边距、高度的中间, 正反向速度各占一半
            m_drawOrgPt.X = (float)m_duPageLeft;
            m_drawOrgPt.Y = (float)(m_duPageBottom - m_duPageHeight / 2);

            changeScale();

            Bitmap back = new Bitmap(m_nPageWidth, m_nPageHeight);
            Graphics backGraph = Graphics.FromImage(back);
            drawEdgePic(backGraph);//绘画边框
            drawSampleLines(backGraph, m_moveType);//绘画样值波形
            g.DrawImage(back, 0, 0);
            backGraph.Dispose();
            back.Dispose();
        }

        /// <summary>
        /// 计算坐标变换倍率: 横向为时间窗, 纵向为 ±最大速度
        /// </summary>
        void changeScale()
        {
            m_xScale = (float)(m_duPageWidth / m_rangeTimeMin);
            m_yScale = (float)(m_duPageHeight / (2 * Math.Max(m_rangeSpeed, m_rangeSpeedMin)));
        }

        /// <summary>
        /// 绘制坐标轴和刻度
        /// </summary>
        private void drawEdgePic(Graphics graphic)
        {
            System.Drawing.Font textFont = new System.Drawing.Font("宋体", 9);
            System.Drawing.SolidBrush whiteBrush = new System.Drawing.SolidBrush(System.Drawing.Color.White);
            System.Drawing.SolidBrush yelloBrush = new System.Drawing.SolidBrush(System.Drawing.Color.Yellow);
            System.Drawing.Pen mydashpen = new System.Drawing.Pen(System.Drawing.Color.White, 1.0f);
            float[] dashValues = { 2, 3 };
            mydashpen.DashPattern = dashValues;

            PointF xOrig = m_drawOrgPt;
            graphic.DrawString("T/ms", textFont, whiteBrush, (float)(m_duPageRight + 5), xOrig.Y + 5);
            graphic.DrawString("pulse/s", textFont, whiteBrush, 1, 5);

            //时间刻度, 每 500ms 一格, 刻度线间距不小于 m_minDis
            double xLen = 500 * m_xScale;
            double dis = m_minDis;
            int i = 0;
            for (double x = xOrig.X; x <= m_duPageRight; x += xLen, i++)
            {
                if (dis >= m_minDis)
                {
                    graphic.DrawLine(mydashpen, (float)x, (float)m_duPageTop, (float)x, (float)m_duPageBottom);
                    graphic.DrawString((i * 500).ToString(), textFont, yelloBrush, (float)x - 10f, (float)m_duPageBottom + 3f);
                    dis = 0;
                }
                dis += xLen;
            }

            //速度刻度, 每 500pulse/s 一格, 上下对称
            double yLen = 500 * m_yScale;
            dis = 0;
            i = 0;
            for (double y = 0; y <= m_duPageHeight / 2; y += yLen, i++)
            {
                if (i != 0 && dis >= m_minDis)
                {
                    graphic.DrawLine(mydashpen, (float)m_duPageLeft, xOrig.Y - (float)y, (float)m_duPageRight, xOrig.Y - (float)y);
                    graphic.DrawLine(mydashpen, (float)m_duPageLeft, xOrig.Y + (float)y, (float)m_duPageRight, xOrig.Y + (float)y);
                    graphic.DrawString((i * 500).ToString(), textFont, yelloBrush, xOrig.X - 45f, xOrig.Y - (float)y - 6f);
                    graphic.DrawString((-i * 500).ToString(), textFont, yelloBrush, xOrig.X - 45f, xOrig.Y + (float)y - 6f);
                    dis = 0;
                }
                dis += yLen;
            }

            graphic.DrawLine(mypen, xOrig.X, (float)m_duPageBottom, xOrig.X, (float)m_duPageTop);
            graphic.DrawLine(mypen, (float)m_duPageLeft, xOrig.Y, (float)m_duPageRight, xOrig.Y);
        }

        /// <summary>
        /// 绘制选中轴的速度曲线
        /// </summary>
        private void drawSampleLines(Graphics graphic, int moveType)
        {
            //读取参数表中选中的轴
            string list_id = "5";
            if (moveType == 2)
            {
                list_id = "7";
            }
            int[] iscmd = new int[32];
            foreach (DataRow row in m_table.Rows)
            {
                int t_axisIndex = int.Parse(row["轴数"].ToString());
                if (row["配置类型"].ToString() == list_id && row["配置项"].ToString() == "运动轴选择" && t_axisIndex >= 1 && t_axisIndex <= m_totalAxisNum)
                {
                    if (row["配置值"].ToString() == "1")
                    {
                        iscmd[t_axisIndex - 1] = 1;
                    }
                    else if (row["配置值"].ToString() == "0")
                    {
                        iscmd[t_axisIndex - 1] = 0;
                    }
                }
            }

            Color[] colors = { Color.White, Color.Green, Color.Blue, Color.Red, Color.Orange, Color.Violet, Color.Brown, Color.SkyBlue };
            Font numFont = new Font("宋体", 10);
            for (int j = 0; j < m_totalAxisNum && j < colors.Length; j++)
            {
                SolidBrush mybrush = new SolidBrush(colors[j]);
                graphic.DrawString("#" + j.ToString(), numFont, mybrush, m_nPageWidth - m_xDisLeft + 5, 4 + j * 15);
                mybrush.Dispose();
            }

            PointF[] pOld = new PointF[m_totalAxisNum];
            bool[] bFirst = new bool[m_totalAxisNum];
            for (int i = 0; i < m_speedData.Count && i < m_timeData.Count; i++)
            {
                int index = i % m_totalAxisNum;
                PointF pNow = new PointF((float)(m_drawOrgPt.X + m_timeData[i] * m_xScale), (float)(m_drawOrgPt.Y - m_speedData[i] * m_yScale));
                if (bFirst[index] && iscmd[index] == 1 && index < colors.Length)
                {
                    Pen pen = new Pen(colors[index], 1);
                    graphic.DrawLine(pen, pOld[index], pNow);
                    pen.Dispose();
                }
                pOld[index] = pNow;
                bFirst[index] = true;
            }
        }

        private void alwaysShow_Click(object sender, System.EventArgs e)
        {
            alwaysShow.Checked = !alwaysShow.Checked;
            this.TopMost = alwaysShow.Checked;
        }

        /// <summary>
        /// 清理所有正在使用的资源。
        /// </summary>
        /// <param name="disposing">如果应释放托管资源，为 true；否则为 false。</param>
        protected override void Dispose(bool disposing)
        {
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
            this.scopeBox.Size = new System.Drawing.Size(480, 300);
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
            // scope
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(480, 300);
            this.ContextMenuStrip = this.rightClickMenu;
            this.Controls.Add(this.scopeBox);
            this.Name = "scope";
            this.StartPosition = System.Windows.Forms.FormStartPosition.Manual;
            this.Location = new System.Drawing.Point(440, 30);
            this.Text = "scope";
            this.TopMost = true;
            this.FormClosed += new System.Windows.Forms.FormClosedEventHandler(this.scope_FormClosed);
            this.Load += new System.EventHandler(this.scope_Load);
            ((System.ComponentModel.ISupportInitialize)(this.scopeBox)).EndInit();
            this.rightClickMenu.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        #endregion
    }
}
