using System;
using System.Collections.Generic;
using System.Drawing;
using System.Threading;
using System.Windows.Forms;
using MyDataGridView;

namespace FenroFen
{
    public partial class moveTestControl : UserControl
    {
        #region 采样数据
        /// <summary>
        /// 绘图类型 0:速度-时间 1:位置-时间 2:加速度-时间 3:位置-速度 4:平面轨迹
        /// </summary>
        private int m_darwType = 0;
        /// <summary>
        /// 采样线程运行中
        /// </summary>
        private bool m_bSampling = false;

        // 采样数据按轴交错存放: 第 i 个数属于第 i % m_totalAxisNum 轴; 时间单位 ms
        public static List<double> m_posData = new List<double>();      // 位置 pulse
        public static List<double> m_timeData = new List<double>();     // 时间 ms
        public static List<double> m_speedData = new List<double>();    // 速度 pulse/s
        public static List<double> m_accData = new List<double>();      // 加速度 pulse/s^2

        // 采样数据的范围: [0] 最小值, [1] 最大值 (位置、速度、加速度取绝对值)
        public static double[] m_rangeTime = new double[2];
        public static double[] m_rangePos = new double[2];
        public static double[] m_rangeSpeed = new double[2];
        public static double[] m_rangeAcc = new double[2];
        #endregion

        #region 界面布局
        /// <summary>
        /// 状态信号指示灯布局: 每轴一列, 每种信号一行(报警、正限位、负限位、急停、原点)
        /// </summary>
        private void LayoutUI()
        {
            // 在建表格之前先取一次 BindingContext, 让窗体现在就建立它。否则 Mono 到第一次编辑下拉框单元格时
            // 才建立, 各表格随之结束编辑, 正要编辑的下拉框单元格随即失去编辑框
            _ = this.BindingContext;
            List<PictureBox>[] ledRows = new List<PictureBox>[] { p_ALM, p_PEL, p_MEL, p_EMG, p_ORG };
            List<PictureBox>[] ledRows2 = new List<PictureBox>[] { p_ALM2, p_PEL2, p_MEL2, p_EMG2, p_ORG2 };
            // 左边留给信号名称, 其余宽度按轴数平分
            int initx = 130;
            int inity = 32;
            int vgap = 16;
            int hgap = (statusGroup.Width - initx - 5) / m_totalAxisNum;
            for (int row = 0; row < ledRows.Length; row++)
            {
                for (int i = 0; i < m_totalAxisNum; i++)
                {
                    PictureBox led = ledRows[row][i];
                    led.Location = new Point(initx + i * hgap + (hgap - 14) / 2, inity + row * vgap);
                    led.Size = new Size(14, 14);
                    led.BackgroundImage = global::FenroFen.Properties.Resources.led_up;
                    led.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
                    statusGroup.Controls.Add(led);

                    PictureBox led2 = ledRows2[row][i];
                    led2.Location = led.Location;
                    led2.Size = led.Size;
                    led2.BackgroundImage = global::FenroFen.Properties.Resources.led_up;
                    led2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
                    statusGroup2.Controls.Add(led2);
                }
            }
        }

        /// <summary>
        /// 画状态信号的名称和轴号, 与 LayoutUI 的指示灯对齐
        /// </summary>
        private void drawStatusText(GroupBox group, Graphics g)
        {
            string[] names = { "报警", "正限位", "负限位", "急停", "原点" };
            int initx = 130;
            int inity = 32;
            int vgap = 16;
            int hgap = (group.Width - initx - 5) / m_totalAxisNum;
            SolidBrush brush = new SolidBrush(group.ForeColor);
            string str;
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                str = "#" + i.ToString();
                SizeF size = g.MeasureString(str, group.Font);
                g.DrawString(str, group.Font, brush, initx + i * hgap + (hgap - size.Width) / 2, inity - 16);
            }
            for (int row = 0; row < names.Length; row++)
            {
                str = names[row];
                GlobalVariables.g_LangManager.GetControlContext(str, ref str);
                g.DrawString(str, group.Font, brush, 20, inity + row * vgap);
            }
            brush.Dispose();
        }

        /// <summary>
        /// 在勾选框左边画各曲线的示意图, 当前绘图类型用黄色
        /// </summary>
        private void drawPreview(Graphics g, CheckBox stBox, CheckBox ptBox, CheckBox atBox, CheckBox xyBox, int xyType)
        {
            CheckBox[] boxes = { stBox, ptBox, atBox, xyBox };
            int[] types = { 0, 1, 2, xyType };
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            for (int n = 0; n < boxes.Length; n++)
            {
                Rectangle rect = new Rectangle(14, boxes[n].Top, 36, 16);
                g.FillRectangle(Brushes.Black, rect);
                Pen pen = new Pen(m_darwType == types[n] ? Color.Yellow : Color.LimeGreen, 1.0f);
                int l = rect.Left + 2, r = rect.Right - 2, t = rect.Top + 3, b = rect.Bottom - 3, m = (t + b) / 2;
                switch (n)
                {
                    case 0:     //梯形速度
                        g.DrawLines(pen, new Point[] { new Point(l, b), new Point(l + 8, t), new Point(r - 8, t), new Point(r, b) });
                        break;
                    case 1:     //位置上升
                        g.DrawBezier(pen, new Point(l, b), new Point(l + 16, b), new Point(r - 16, t), new Point(r, t));
                        break;
                    case 2:     //加速、匀速、减速
                        g.DrawLines(pen, new Point[] { new Point(l, m), new Point(l, t), new Point(l + 8, t), new Point(l + 8, m), new Point(r - 8, m), new Point(r - 8, b), new Point(r, b), new Point(r, m) });
                        break;
                    case 3:     //平面曲线
                        g.DrawEllipse(pen, l + 8, t, 14, b - t);
                        break;
                }
                pen.Dispose();
            }
        }
        #endregion

        #region 多轴运动参数表格
        // 功能： 绘制多轴运动的轴选择和终点圆心表格(配置类型 7), 与单轴表格同一画法
        // 参数： dgv = “要绘制的数据表格”
        // 返回： void
        private void creatMultiDataLeft(CollapseDataGridView dgv)
        {
            creatSingleDataLeft(dgv, "7");
        }
        #endregion

        #region 数据采集
        /// <summary>
        /// 清空采样数据和范围
        /// </summary>
        private void ResetArray()
        {
            m_posData.Clear();
            m_timeData.Clear();
            m_speedData.Clear();
            m_accData.Clear();
            for (int i = 0; i < 2; i++)
            {
                m_rangeTime[i] = 0;
                m_rangePos[i] = 0;
                m_rangeSpeed[i] = 0;
                m_rangeAcc[i] = 0;
            }
        }

        /// <summary>
        /// 数据采集线程: 每 GlobalVariables.m_sampDis 毫秒读一次各轴的位置和速度,
        /// 采满 GlobalVariables.m_sampTotal 毫秒或 m_bSampling 被清除后结束。
        /// 数据交给界面线程加入列表, 示波器和绘图都在界面线程读列表。
        /// </summary>
        private void Sampling()
        {
            // 关闭程序时不等待采集线程
            Thread.CurrentThread.IsBackground = true;
            Thread self = Thread.CurrentThread;
            int axisNum = m_totalAxisNum;
            double[] lastSpeed = new double[axisNum];
            double lastTime = 0;
            double nextTime = 0;
            MyWatch.Reset();
            MyWatch.Start();
            while (m_bSampling && myThread == self && !this.IsDisposed)
            {
                double time = MyWatch.ElapsedTicks / sUnit * 1000;
                if (time > GlobalVariables.m_sampTotal)
                {
                    break;
                }
                if (time >= nextTime)
                {
                    double[] pos = new double[axisNum];
                    double[] speed = new double[axisNum];
                    double[] acc = new double[axisNum];
                    if (m_cardNo != -1)
                    {
                        ushort cardNum = (ushort)m_cardNo;
                        for (int axis = 0; axis < axisNum; axis++)
                        {
                            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00"
                             || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00"
                             || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                            {
                                speed[axis] = CardFunction.m_LTDMC.read_current_speed(cardNum, (ushort)axis);
                                pos[axis] = CardFunction.m_LTDMC.get_position(cardNum, (ushort)axis);
                            }
                            if (m_cardType == "DMC2410C")
                            {
                                speed[axis] = CardFunction.m_2410C.read_current_speed(cardNum, (ushort)axis);
                                pos[axis] = CardFunction.m_2410C.get_position(cardNum, (ushort)axis);
                            }
                            if (m_cardType == "DMC5480")
                            {
                                speed[axis] = CardFunction.m_5480.read_current_speed(cardNum, (ushort)axis);
                                pos[axis] = CardFunction.m_5480.get_position(cardNum, (ushort)axis);
                            }
                            if (m_cardType == "DMC1C80")
                            {
                                speed[axis] = CardFunction.m_1C80.read_current_speed(cardNum, (ushort)axis);
                                pos[axis] = CardFunction.m_1C80.get_position(cardNum, (ushort)axis);
                            }
                            // 加速度由相邻两次采样的速度差求出, pulse/s^2
                            if (time > lastTime)
                            {
                                acc[axis] = 1000 * (speed[axis] - lastSpeed[axis]) / (time - lastTime);
                            }
                            lastSpeed[axis] = speed[axis];
                        }
                    }
                    lastTime = time;
                    nextTime += GlobalVariables.m_sampDis;

                    try
                    {
                        this.BeginInvoke(new MethodInvoker(delegate
                        {
                            // 已清零(ResetArray)或重新开始采集时, 旧线程的数据不再加入
                            if (myThread != self)
                            {
                                return;
                            }
                            for (int axis = 0; axis < axisNum; axis++)
                            {
                                bool first = m_timeData.Count == 0;
                                m_posData.Add(pos[axis]);
                                m_speedData.Add(speed[axis]);
                                m_accData.Add(acc[axis]);
                                m_timeData.Add(time);
                                m_rangeTime[0] = first ? time : Math.Min(m_rangeTime[0], time);
                                m_rangeTime[1] = first ? time : Math.Max(m_rangeTime[1], time);
                                m_rangePos[0] = first ? Math.Abs(pos[axis]) : Math.Min(m_rangePos[0], Math.Abs(pos[axis]));
                                m_rangePos[1] = first ? Math.Abs(pos[axis]) : Math.Max(m_rangePos[1], Math.Abs(pos[axis]));
                                m_rangeSpeed[0] = first ? Math.Abs(speed[axis]) : Math.Min(m_rangeSpeed[0], Math.Abs(speed[axis]));
                                m_rangeSpeed[1] = first ? Math.Abs(speed[axis]) : Math.Max(m_rangeSpeed[1], Math.Abs(speed[axis]));
                                m_rangeAcc[0] = first ? Math.Abs(acc[axis]) : Math.Min(m_rangeAcc[0], Math.Abs(acc[axis]));
                                m_rangeAcc[1] = first ? Math.Abs(acc[axis]) : Math.Max(m_rangeAcc[1], Math.Abs(acc[axis]));
                            }
                        }));
                    }
                    catch (InvalidOperationException)
                    {
                        // 窗口已关闭
                        break;
                    }
                }
                Thread.Sleep(1);
            }
            MyWatch.Stop();
            if (myThread == self)
            {
                m_bSampling = false;
            }
        }
        #endregion

        #region 按钮
        private void helpBtn_Click(object sender, EventArgs e)
        {
            string helpFile = "motionHelp.chm";
            Help.ShowHelp(this, helpFile, HelpNavigator.KeywordIndex, "单轴运动");
        }

        private void helpBtns_Click(object sender, EventArgs e)
        {
            string helpFile = "motionHelp.chm";
            Help.ShowHelp(this, helpFile, HelpNavigator.KeywordIndex, "多轴运动");
        }
        #endregion

        #region 图形显示勾选
        // 单轴运动页: 勾选的曲线在启动时打开对应示波器, 并作为当前绘图类型
        private void STcheckBox1_Click(object sender, EventArgs e)
        {
            if (STcheckBox1.Checked)
            {
                m_darwType = 0;
            }
            picShow.Invalidate();
        }

        private void PTcheckBox1_Click(object sender, EventArgs e)
        {
            if (PTcheckBox1.Checked)
            {
                m_darwType = 1;
            }
            picShow.Invalidate();
        }

        private void ATcheckBox1_Click(object sender, EventArgs e)
        {
            if (ATcheckBox1.Checked)
            {
                m_darwType = 2;
            }
            picShow.Invalidate();
        }

        private void XYcheckBox1_Click(object sender, EventArgs e)
        {
            // 单轴运动的平面曲线: 位置-速度
            if (XYcheckBox1.Checked)
            {
                m_darwType = 3;
            }
            picShow.Invalidate();
        }

        // 多轴运动页: 勾选任一曲线后显示“波形显示”按钮
        private void STcheckBox_Click(object sender, EventArgs e)
        {
            if (STcheckBox.Checked)
            {
                m_darwType = 0;
            }
            multiScope.Visible = STcheckBox.Checked || PTcheckBox.Checked || ATcheckBox.Checked || XYcheckBox.Checked;
            picShow2.Invalidate();
        }

        private void PTcheckBox_Click(object sender, EventArgs e)
        {
            if (PTcheckBox.Checked)
            {
                m_darwType = 1;
            }
            multiScope.Visible = STcheckBox.Checked || PTcheckBox.Checked || ATcheckBox.Checked || XYcheckBox.Checked;
            picShow2.Invalidate();
        }

        private void ATcheckBox_Click(object sender, EventArgs e)
        {
            if (ATcheckBox.Checked)
            {
                m_darwType = 2;
            }
            multiScope.Visible = STcheckBox.Checked || PTcheckBox.Checked || ATcheckBox.Checked || XYcheckBox.Checked;
            picShow2.Invalidate();
        }

        private void XYcheckBox_Click(object sender, EventArgs e)
        {
            // 多轴运动的平面曲线: 两轴的插补轨迹
            if (XYcheckBox.Checked)
            {
                m_darwType = 4;
            }
            multiScope.Visible = STcheckBox.Checked || PTcheckBox.Checked || ATcheckBox.Checked || XYcheckBox.Checked;
            picShow2.Invalidate();
        }
        #endregion

        #region 绘制
        private void picShow_Paint(object sender, PaintEventArgs e)
        {
            drawPreview(e.Graphics, STcheckBox1, PTcheckBox1, ATcheckBox1, XYcheckBox1, 3);
        }

        private void picShow2_Paint(object sender, PaintEventArgs e)
        {
            drawPreview(e.Graphics, STcheckBox, PTcheckBox, ATcheckBox, XYcheckBox, 4);
        }

        private void statusGroup_Paint(object sender, PaintEventArgs e)
        {
            drawStatusText(statusGroup, e.Graphics);
        }

        private void statusGroup2_Paint(object sender, PaintEventArgs e)
        {
            drawStatusText(statusGroup2, e.Graphics);
        }

        private void scopePicM_MouseDown(object sender, MouseEventArgs e)
        {
            // 与 scopePicS_MouseDown 相同: 左键单击打开多轴运动的示波器, 同“波形显示”按钮
            if (m_bScopePicShow == false && e.Button == MouseButtons.Left)
            {
                multiScope_Click(sender, e);
            }
        }
        #endregion

        #region 表格
        /// <summary>
        /// 进入下拉框单元格时按下F4, 直接打开下拉列表
        /// </summary>
        private void singleDataGridRight_CellEnter(object sender, DataGridViewCellEventArgs e)
        {
            DataGridView dgv = (DataGridView)sender;
            if (dgv.Rows[e.RowIndex].Cells[e.ColumnIndex] is DataGridViewComboBoxCell)
            {
                SendKeys.Send("{F4}");
            }
        }

        /// <summary>
        /// 点击勾选框(运动轴选择)后立即提交, 使 CellValueChanged 马上写入配置表
        /// </summary>
        private void singleDataGridLeft_CellClick(object sender, DataGridViewCellEventArgs e)
        {
            if (e.RowIndex < 0 || e.ColumnIndex < 1)
            {
                return;
            }
            if (singleDataGridLeft.Rows[e.RowIndex].Cells[e.ColumnIndex] is DataGridViewCheckBoxCell)
            {
                singleDataGridLeft.CommitEdit(DataGridViewDataErrorContexts.Commit);
            }
        }

        private void singleDataGridLeft_CellEnter(object sender, DataGridViewCellEventArgs e)
        {
            singleDataGridRight_CellEnter(sender, e);
        }

        /// <summary>
        /// 美化datagridview的选中颜色: 当前单元格只读时, 选中色为浅灰
        /// </summary>
        private void singleDataGridLeft_CellFormatting(object sender, DataGridViewCellFormattingEventArgs e)
        {
            DataGridView dgv = (DataGridView)sender;
            if (dgv.CurrentCell == null || dgv.CurrentCell.ColumnIndex <= 0)
            {
                return;
            }
            if (e.ColumnIndex > 0 && dgv.CurrentCell.ReadOnly == true)
            {
                e.CellStyle.SelectionBackColor = Color.LightGray;
            }
            else
            {
                e.CellStyle.SelectionBackColor = dgv.DefaultCellStyle.SelectionBackColor;
            }
        }

        private void multiDataGridRight_CellEnter(object sender, DataGridViewCellEventArgs e)
        {
            singleDataGridRight_CellEnter(sender, e);
        }

        /// <summary>
        /// 下拉框一改变就提交, 运动方式改变后表格立即按新方式重建
        /// </summary>
        private void multiDataGridRight_CurrentCellDirtyStateChanged(object sender, EventArgs e)
        {
            if (multiDataGridRight.CurrentCell is DataGridViewComboBoxCell && multiDataGridRight.CurrentCell.ColumnIndex == 1)
            {
                multiDataGridRight.EndEdit();
                multiDataGridRight.ClearSelection();
            }
        }

        /// <summary>
        /// 文本单元格只接受数字、小数点和负号
        /// </summary>
        private void multiDataGridRight_EditingControlShowing(object sender, DataGridViewEditingControlShowingEventArgs e)
        {
            TextBox textBox = e.Control as TextBox;
            if (textBox != null)
            {
                textBox.KeyPress -= multiDataGridRight_KeyPress;
                textBox.KeyPress += multiDataGridRight_KeyPress;
            }
            // Mono 不引发 CurrentCellDirtyStateChanged: 下拉框选定后, 待它处理完再提交(.NET 那时已提交)
            ComboBox comboBox = e.Control as ComboBox;
            if (comboBox != null)
            {
                comboBox.SelectionChangeCommitted -= multiDataGridRight_SelectionChangeCommitted;
                comboBox.SelectionChangeCommitted += multiDataGridRight_SelectionChangeCommitted;
            }
        }

        private void multiDataGridRight_SelectionChangeCommitted(object sender, EventArgs e)
        {
            BeginInvoke(new EventHandler(multiDataGridRight_CurrentCellDirtyStateChanged), sender, e);
        }

        private void multiDataGridRight_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && e.KeyChar != '.' && e.KeyChar != '-')
            {
                e.Handled = true;
            }
        }

        private void multiDataGridLeft_CellEnter(object sender, DataGridViewCellEventArgs e)
        {
            singleDataGridRight_CellEnter(sender, e);
        }

        private void multiDataGridLeft_CellFormatting(object sender, DataGridViewCellFormattingEventArgs e)
        {
            singleDataGridLeft_CellFormatting(sender, e);
        }
        #endregion
    }
}
