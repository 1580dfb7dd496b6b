/*
 * Provides a handwheel test panel for a motion card. On load it takes the shared configuration
 * DataTable chosen by mainForm, builds a collapsible grid from its config-type "3" rows, and
 * creates a checkbox, status LED, position box, multiplier trackbar and multiplier text box for
 * each axis inside statusGroup. Grid edits flow back into that table through writeTable, and the
 * start handler reads the handwheel settings from the same table before calling the CardFunction
 * member picked by m_cardType. A 10 ms timer polls each axis's position and done flag, while stop
 * and clear send per-axis stop and zero-position calls.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using MyDataGridView;

namespace FenroFen
{
    public partial class handTest : UserControl
    {
        /// <summary>
        /// Number of axis rows built on Load; every per-axis list and loop is sized by it. It must
        /// be at least 2, because LayoutUI divides by m_totalAxisNum - 1. It must be no more than
        /// 32, the size of the arrays in stopBtn_Click; the timer's arrays allow 100. It must be
        /// set before Load, because the lists are filled only there.
        /// </summary>
        public int m_totalAxisNum = 2;
        /// <summary>
        /// Card number passed to every CardFunction call after a cast to ushort. A value of -1
        /// makes the timer, start, stop and clear handlers return before any card call. It is
        /// public and not assigned in this class; left unset it is 0.
        /// </summary>
        public int m_cardNo;
        /// <summary>
        /// Picks which CardFunction member (m_LTDMC, m_2410C or m_5480) receives the calls, by
        /// exact string comparison in each handler. A value matching none of the listed strings
        /// makes start, stop and clear send nothing, and the timer then reads zeros.
        /// </summary>
        public string m_cardType;
        /// <summary>
        /// Index i of this list and of the four lists below belongs to axis i. All five are filled
        /// together in handTest_Load and placed by LayoutUI.
        /// </summary>
        List<CheckBox> m_axisCheck = new List<CheckBox>();
        List<PictureBox> m_statusPic = new List<PictureBox>();
        /// <summary>
        /// Position boxes are read-only and also hold the timer's record of the last shown
        /// position. Their text must therefore stay a plain integer for int.Parse.
        /// </summary>
        List<TextBox> m_position = new List<TextBox>();

        /// <summary>
        /// The multiplier text box and trackbar of the same axis are kept in step: multiBar_Scroll
        /// copies the bar to the box, and handWheelMulti_Leave copies the box to the bar.
        /// </summary>
        List<TextBox> m_handWheelMulti = new List<TextBox>();
        List<TrackBar> m_handMultiBar = new List<TrackBar>();

        /// <summary>
        /// Holds the same DataTable object as mainForm.m_tableList[mainForm.m_curindex]. writeTable
        /// changes its 配置值 cells in place, so edits made here are seen by anything else holding
        /// that list.
        /// </summary>
        DataTable m_table;
        public handTest()
        {
            InitializeComponent();
        }

        /// <summary>
        /// components holds workTimer, which was created with this container, so disposing the
        /// container also disposes the timer.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void handTest_Load(object sender, EventArgs e)
        {
            // Returning early in the designer skips the mainForm lookup, the grid build and the
            // timer start below.
            if (DesignMode == true)
            {
                return;
            }

            // Must come before creatGridView and before any handler that reads m_table.
            m_table = mainForm.m_tableList[mainForm.m_curindex];

            string group = "3";
            // Only rows whose 配置类型 is "3" become grid rows. The handlers below also match "3" when
            // reading and writing handwheel settings.
            creatGridView(this.handDataGridView, group); //创建dataGridView数据显示控件

            GlobalVariables.openGrid(handDataGridView);

            //创建photoList
            for (int index = 0; index < m_totalAxisNum; index++)
            {
                // Each pass appends one control to each list and wires its handler, so the lists
                // grow in step and the list index equals the axis number. The controls get no
                // names here; LayoutUI gives them the "#_i" names their handlers parse.
                CheckBox cb = new CheckBox();
                cb.Click += new EventHandler(axisCheck_Click);
                m_axisCheck.Add(cb);

                PictureBox pb = new PictureBox();
                m_statusPic.Add(pb);

                TextBox tb = new TextBox();
                m_position.Add(tb);

                TextBox hTextBox = new TextBox();
                hTextBox.KeyPress += new System.Windows.Forms.KeyPressEventHandler(handWheelMulti_KeyPress);
                hTextBox.Leave += new System.EventHandler(handWheelMulti_Leave);
                m_handWheelMulti.Add(hTextBox);

                TrackBar tBar = new TrackBar();
                tBar.Scroll += new System.EventHandler(multiBar_Scroll);
                m_handMultiBar.Add(tBar);
            }

            // LayoutUI indexes the lists, so it must follow the loop. setString walks only
            // this.Controls, so the per-axis controls placed inside statusGroup keep the text
            // LayoutUI gave them.
            LayoutUI();
            setString();

            // The timer starts only after LayoutUI has set every position box to "0", which the
            // first tick parses as the previous positions. Its ticks run on the UI thread, between
            // the button and grid handlers.
            workTimer.Enabled = true;
            workTimer.Interval = 10;
        }
        /// <summary>
        /// 窗口本地化
        /// </summary>
        private void setString()
        {
            string strContext = this.Text;
            // Each top-level control's current text is the lookup key, and GetControlContext
            // writes the localized text back through the same ref variable.
            foreach (Control ctr in this.Controls)
            {
                strContext = ctr.Text;
                GlobalVariables.g_LangManager.GetControlContext(strContext, ref strContext);
                ctr.Text = strContext;
            }
        }

        private void multiBar_Scroll(object sender, EventArgs e)
        {
            // Sender names have the form "#_i". Splitting "#_1" on '_' gives {"#","1"}, so i is 1
            // and bar 1's value is copied into box 1. UInt16.Parse throws on a name without a
            // numeric suffix.
            TrackBar curBar = sender as TrackBar;
            int i = 0;
            string name = curBar.Name;
            string[] split = name.Split(new Char[] { '_' });
            i = System.UInt16.Parse(split[1]);
            m_handWheelMulti[i].Text = m_handMultiBar[i].Value.ToString();
        }

        private void handWheelMulti_Leave(object sender, System.EventArgs e)
        {
            // Runs when a multiplier box loses focus. The axis index comes from the "#_i" name, as
            // in multiBar_Scroll, and the text is then checked against the range -100 to 100.
            TextBox curtext = sender as TextBox;
            string text = curtext.Text;
            int i = 0;
            string name = curtext.Name;
            string[] split = name.Split(new Char[] { '_' });
            i = System.UInt16.Parse(split[1]);
            try
            {
                // Convert.ToInt32 throws on empty, non-numeric or beyond-int text such as "" or
                // "5-". The catch below reports it and leaves both the text and the bar unchanged.
                int move = Convert.ToInt32(text);
                // Out-of-range values are reported first and then clamped. "150" becomes 100 and
                // "-230" becomes -100, in both the box and the bar.
                if (move > 100 || move < -100)
                {
                    string strPrompt = "手轮倍率请输入一个在-100到100之间的数";
                    string strCaption = "提示";
                    GlobalVariables.g_LangManager.GetPromptContext(strPrompt, ref strPrompt);
                    GlobalVariables.g_LangManager.GetPromptContext(strCaption, ref strCaption);
                    System.Windows.Forms.MessageBox.Show(strPrompt, strCaption);
                    if (move > 100)
                    {
                        curtext.Text = "100";
                        move = 100;
                    }
                    if (move < -100)
                    {
                        curtext.Text = "-100";
                        move = -100;
                    }
                    // The bar's range is -100 to 100, set in LayoutUI, so clamping first keeps
                    // this assignment inside that range.
                    m_handMultiBar[i].Value = move;

                }
                else
                {
                    m_handMultiBar[i].Value = move;
                }
            }
            catch
            {
                string strPrompt = "参数输入错误";
                string strCaption = "提示";
                GlobalVariables.g_LangManager.GetPromptContext(strPrompt, ref strPrompt);
                GlobalVariables.g_LangManager.GetPromptContext(strCaption, ref strCaption);
                MessageBox.Show(strPrompt, strCaption);
            }


        }
        private void handWheelMulti_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
        {
            TextBox curText = sender as TextBox;
            char key = e.KeyChar;
            string com = curText.Text;

            //捕获回车键
            if (e.KeyChar == '\r')
            {
                // Enter asks tips to take focus; if focus leaves the box, handWheelMulti_Leave
                // validates the value. The '\r' itself is then discarded by the filter below.
                tips.Focus();

            }
            //限制只能输入数字和控制键
            if (key >= '0' && key <= '9' || key == '\b' || key == '-')
            {
            }
            else
            {
                // Anything other than digits, backspace and '-' is discarded. '-' is accepted at
                // any position, so text like "1-2" can be typed and is only rejected by the Leave
                // check.
                e.Handled = true;
            }
        }
        private void axisCheck_Click(object sender, EventArgs e)
        {

            // The mode defaults to single when the table has no matching row. Every row's 轴数 is
            // parsed, so a non-numeric value throws even on rows that are not the handwheel
            // setting.
            bool curmulti = false;
            if (m_table.Rows.Count > 0)
            {


                foreach (DataRow row in m_table.Rows)
                {
                    string configtype = row["配置类型"].ToString();
                    string titleName = row["配置名称"].ToString();
                    string configitem = row["配置项"].ToString();
                    string configvalue = row["配置值"].ToString();
                    string desc = row["内容"].ToString();
                    string axisnum = row["轴数"].ToString();
                    int axisCount = int.Parse(axisnum);

                    // Compares raw table text, not localized text, so the stored value must be
                    // exactly "单轴" or "多轴". Any other value keeps the earlier result.
                    if (configtype == "3" && titleName == "手轮配置" && configitem == "手轮关联轴数")
                    {
                        if (configvalue == "单轴")
                        {
                            curmulti = false;
                        }
                        if (configvalue == "多轴")
                        {
                            curmulti = true;
                        }
                    }
                }
            }

            CheckBox curCheckBox = sender as CheckBox;
            int i = 0;
            string name = curCheckBox.Name;
            string[] split = name.Split(new Char[] { '_' });
            // Axis index taken from the "#_i" name set in LayoutUI.
            i = System.UInt16.Parse(split[1]);
            // In single mode, checking one box unchecks all the others: with axis 0 checked,
            // clicking axis 1 leaves only axis 1 checked. Unchecking a box changes nothing else,
            // and multi mode never touches the other boxes.
            if (curmulti == false)
            {
                if (m_axisCheck[i].Checked == true)
                {
                    for (int j = 0; j < m_totalAxisNum; j++)
                    {
                        if (j != i)
                        {
                            m_axisCheck[j].Checked = false;
                        }
                    }
                }
            }
        }
        private void LayoutUI()
        {
            // Stacks the per-axis controls in rows inside statusGroup, spaced by vgap, and places
            // them in columns at fixed x offsets.
            int groupwidth = statusGroup.Width;
            int groupheight = statusGroup.Height;
            /*轴CheckBox布局*/
            int initx = 15;
            int inity = 15;
            // With the designer height of 371 and two axes, vgap = (371 - 15 - 40) / 1 = 316,
            // which puts the rows at y 15 and 331. More axes shrink the gap: four axes give 316 /
            // 3 = 105 by integer division.
            int vgap = (groupheight - inity - 40) / (this.m_totalAxisNum - 1);
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                // Checkboxes sit 5 pixels higher than the other controls in their row.
                m_axisCheck[i].Location = new Point(initx, inity + i * vgap - 5);
                m_axisCheck[i].Width = 60;
                m_axisCheck[i].Height = 30;
                // axisCheck_Click parses this "#_i" name to find the axis. The picture boxes and
                // position boxes get no name because no handler reads one from them.
                m_axisCheck[i].Name = "#_" + i;
                m_axisCheck[i].Text = "#" + i;
                statusGroup.Controls.Add(m_axisCheck[i]);
            }

            /*轴运动状态显示图标布局*/
            initx = 100 + 8;
            inity = 15;
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                m_statusPic[i].Location = new Point(initx, inity + i * vgap);
                m_statusPic[i].Width = 15;
                m_statusPic[i].Height = 15;
                // led_down is the starting image; the timer switches it to led_up while check_done
                // returns 0 for that axis.
                m_statusPic[i].BackgroundImage = global::FenroFen.Properties.Resources.led_down;
                m_statusPic[i].BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;


                statusGroup.Controls.Add(m_statusPic[i]);
            }
            /*轴当前位置显示*/
            initx = 100 + 55;
            inity = 15;
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                m_position[i].Location = new Point(initx, inity + i * vgap);
                m_position[i].Width = 60;
                m_position[i].Height = 30;
                // Read-only, so only the timer changes the position text. The initial "0" is what
                // the first tick parses.
                m_position[i].ReadOnly = true;
                m_position[i].Text = "0";
                statusGroup.Controls.Add(m_position[i]);
            }

            initx = 100 + 55 + 75;
            inity = 15;

            //手轮倍率拖动条布局
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                m_handMultiBar[i].Location = new Point(initx, inity + i * vgap);
                m_handMultiBar[i].Width = 120;
                m_handMultiBar[i].Height = 20;
                m_handMultiBar[i].Name = "#_" + i;
                // The range -100 to 100 matches the checks in handWheelMulti_Leave and
                // startBtn_Click. With TickFrequency 10 the bar shows 21 ticks, and LargeChange
                // moves it 20 per page step.
                m_handMultiBar[i].SetRange(-100, 100);
                m_handMultiBar[i].TickStyle = System.Windows.Forms.TickStyle.TopLeft;
                m_handMultiBar[i].LargeChange = 20;
                m_handMultiBar[i].TickFrequency = 10;


                statusGroup.Controls.Add(m_handMultiBar[i]);
            }

            /*手轮倍率输入框布局*/
            initx = 100 + 55 + 195;
            inity = 15;
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                m_handWheelMulti[i].Location = new Point(initx, inity + i * vgap);
                m_handWheelMulti[i].Width = 40;
                m_handWheelMulti[i].Height = 30;
                m_handWheelMulti[i].Name = "#_" + i;
                // Starts at "0", matching the trackbar's default value of 0, so both controls of
                // the pair agree before any edit.
                m_handWheelMulti[i].Text = "0";

                statusGroup.Controls.Add(m_handWheelMulti[i]);
            }

            return;
        }

        /// <summary>
        /// 创建指定配置类型的GridView
        /// </summary>
        private void creatGridView(DataGridView dgv, string configType)
        {
            // Axis count used for the per-axis cells. It stays 2 when no config-type "0" row
            // exists, and it is raised to 2 when that row holds less.
            int axisnumber = 2;
            string strContext = this.Text;
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string configtype0 = row["配置类型"].ToString();
                    // Each config-type "0" row sets axisnumber and inserts the item column at 0
                    // and the value column at 1, so the grid gets two columns for each such row.
                    if (configtype0 == "0")
                    {
                        string axisnum00 = row["轴数"].ToString();
                        axisnumber = int.Parse(axisnum00);
                        if (axisnumber < 2)
                        {
                            axisnumber = 2;
                        }

                        DataGridViewColumn dgvc00 = new DataGridViewTextBoxColumn();
                        dgvc00.HeaderText = "参数项";
                        strContext = dgvc00.HeaderText;
                        GlobalVariables.g_LangManager.GetGridContext(strContext, ref strContext);
                        dgvc00.HeaderText = strContext;
                        dgvc00.SortMode = DataGridViewColumnSortMode.NotSortable;
                        dgvc00.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                        dgvc00.DefaultCellStyle.BackColor = Color.LightGray;

                        // The value column fills the rest of the grid. The new item column has the
                        // default width of 100, so with the designer width of 253 the value column
                        // gets 253 - 100 - 25 = 128.
                        int width = dgv.Width - dgvc00.Width - 25;
                        dgv.Columns.Insert(0, dgvc00);

                        DataGridViewColumn dgvc = new DataGridViewTextBoxColumn();
                        dgvc.HeaderText = "";
                        dgvc.Width = width;
                        dgvc.SortMode = DataGridViewColumnSortMode.NotSortable;
                        dgvc.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                        dgv.Columns.Insert(1, dgvc);
                    }
                }
            }
            // Clearing the rows and dropping any data source lets the rows below be added by hand,
            // which a bound grid would refuse.
            dgv.Rows.Clear();
            dgv.DataSource = null;
            string strContext0 = "";
            //加载指定配置类型并且级别为1的第一层数据
            if (m_table.Rows.Count > 0)
            {
                // This outer pass picks the first-level rows of the requested type, so the row
                // order in the table decides the row order in the grid.
                foreach (DataRow row in m_table.Rows)
                {
                    string configtype = row["配置类型"].ToString();
                    string titleName = row["配置名称"].ToString();
                    // Titles and items are compared after localization on both sides, so the
                    // matches stay consistent whatever text GetGridContext returns.
                    strContext0 = titleName;
                    GlobalVariables.g_LangManager.GetGridContext(strContext0, ref strContext0);
                    titleName = strContext0;
                    string configitem = row["配置项"].ToString();
                    strContext0 = configitem;
                    GlobalVariables.g_LangManager.GetGridContext(strContext0, ref strContext0);
                    configitem = strContext0;
                    string configlevel = row["级别"].ToString();
                    string configvalue = row["配置值"].ToString();
                    string controltype = row["控件类型"].ToString();
                    string axisnum = row["轴数"].ToString();
                    //不同轴数配置的曾显示数目有差别
                    if (configtype == configType && configlevel == "1" && axisnum == "0")
                    {
                        // A level-1 row with 轴数 "0" becomes a collapsible gray group header. It
                        // starts collapsed and holds only the bold item name.
                        CollapseDataGridViewRow row00 = new CollapseDataGridViewRow();
                        row00.DefaultCellStyle.BackColor = Color.LightGray;
                        row00.IsCollapse = true;
                        System.Windows.Forms.DataGridViewTextBoxCell cellItem = new System.Windows.Forms.DataGridViewTextBoxCell();
                        cellItem.Value = configitem;
                        Font dtlFont = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | System.Drawing.FontStyle.Bold);
                        cellItem.Style.Font = dtlFont;
                        row00.Cells.Add(cellItem);
                        row00.ReadOnly = true;

                        //加载指定配置类型，并且级别为2的第二层数据
                        foreach (DataRow row1 in m_table.Rows)
                        {
                            string configtype1 = row1["配置类型"].ToString();
                            string titleName1 = row1["配置名称"].ToString();
                            strContext0 = titleName1;
                            GlobalVariables.g_LangManager.GetGridContext(strContext0, ref strContext0);
                            titleName1 = strContext0;
                            string configitem1 = row1["配置项"].ToString();
                            strContext0 = configitem1;
                            GlobalVariables.g_LangManager.GetGridContext(strContext0, ref strContext0);
                            configitem1 = strContext0;
                            string configlevel1 = row1["级别"].ToString();
                            string configvalue1 = row1["配置值"].ToString();
                            string controltype1 = row1["控件类型"].ToString();
                            string axisnum1 = row1["轴数"].ToString();
                            // Every table row's 轴数 must parse as an integer, here and in the other
                            // loops; otherwise a FormatException escapes creatGridView and Load.
                            int axisCount1 = int.Parse(axisnum1);
                            // Children are the level-2 rows with the same type and title and 轴数
                            // "1". Each one becomes one grid child, named by its item.
                            if (configtype1 == configType && titleName1 == titleName && configlevel1 == "2" && axisnum1 == "1")
                            {
                                DataGridViewRow row000 = new DataGridViewRow();
                                DataGridViewCell cell00 = new DataGridViewTextBoxCell();
                                cell00.Value = configitem1;
                                row000.Cells.Add(cell00);
                                cell00.ReadOnly = true;

                                //加载第二层数据各轴的配置参数
                                for (int i = 1; i <= axisnumber; i++)
                                {
                                    // For each axis from 1 to axisnumber, the whole table is
                                    // scanned again for the level-2 row with this title, item and
                                    // axis; this match does not check 配置类型. With axisnumber 4 and
                                    // one match per axis, the child gets the item cell plus four
                                    // value cells in axis order.
                                    foreach (DataRow row2 in m_table.Rows)
                                    {
                                        string configtype2 = row2["配置类型"].ToString();
                                        string titleName2 = row2["配置名称"].ToString();
                                        strContext0 = titleName2;
                                        GlobalVariables.g_LangManager.GetGridContext(strContext0, ref strContext0);
                                        titleName2 = strContext0;
                                        string configitem2 = row2["配置项"].ToString();
                                        strContext0 = configitem2;
                                        GlobalVariables.g_LangManager.GetGridContext(strContext0, ref strContext0);
                                        configitem2 = strContext0;
                                        string configlevel2 = row2["级别"].ToString();
                                        string configvalue2 = row2["配置值"].ToString();
                                        strContext0 = configvalue2;
                                        GlobalVariables.g_LangManager.GetGridContext(strContext0, ref strContext0);
                                        configvalue2 = strContext0;
                                        string controltype2 = row2["控件类型"].ToString();
                                        string desc2 = row2["内容"].ToString();
                                        // 控件类型 must parse as an integer and picks the cell kind
                                        // through the ControlType enum. Values outside these cases
                                        // add no cell.
                                        int control2 = Int32.Parse(controltype2);
                                        string axisnum2 = row2["轴数"].ToString();
                                        int axisCount2 = Int32.Parse(axisnum2);
                                        if (titleName2 == titleName && configitem2 == configitem1 && configlevel2 == "2" && axisCount2 == i)
                                        {
                                            switch (control2)
                                            {
                                                // A label adds no cell, so the cells of the
                                                // following axes shift one column left.
                                                case (int)ControlType.LabelType:
                                                    break;
                                                case (int)ControlType.TextBoxType:
                                                    DataGridViewCell cell01 = new DataGridViewTextBoxCell();
                                                    cell01.Value = configvalue2;
                                                    row000.Cells.Add(cell01);
                                                    break;
                                                case (int)ControlType.ComboBoxType:
                                                    DataGridViewComboBoxCell cell02 = new DataGridViewComboBoxCell();
                                                    // Combo choices come from 内容 split on ';', each one
                                                    // localized. The cell value is the localized 配置值.
                                                    string[] parameters = desc2.Split(new Char[] { ';' });
                                                    cell02.Value = configvalue2;
                                                    for (int j = 0, jMax = parameters.Count(); j < jMax; j++)
                                                    {
                                                        strContext0 = parameters[j];
                                                        GlobalVariables.g_LangManager.GetGridContext(strContext0, ref strContext0);
                                                        parameters[j] = strContext0;
                                                        cell02.Items.Add(parameters[j]);
                                                    }
                                                    row000.Cells.Add(cell02);
                                                    break;
                                                case (int)ControlType.CheckBoxType:
                                                    DataGridViewCheckBoxCell cell03 = new DataGridViewCheckBoxCell();
                                                    // Check boxes are checked unless the stored value is
                                                    // exactly "0". writeTable turns them back into "1"
                                                    // or "0".
                                                    cell03.Value = true;
                                                    if (configvalue2 == "0")
                                                    {
                                                        cell03.Value = false;
                                                    }
                                                    row000.Cells.Add(cell03);
                                                    break;
                                                case (int)ControlType.ButtonType:
                                                    // Button cells get no text and no handler here.
                                                    DataGridViewButtonCell cell04 = new DataGridViewButtonCell();
                                                    row000.Cells.Add(cell04);
                                                    break;
                                            }
                                        }
                                    }
                                }
                                // The finished child is attached under the group header, and the
                                // header itself is added to the grid only after all its children.
                                row00.Rows.Add(row000);
                            }
                        }
                        dgv.Rows.Add(row00);
                    }

                    //加载指定配置类型并且级别为1、按轴配置的第一层数据
                    if (configtype == configType && configlevel == "1" && axisnum == "1")
                    {
                        // A level-1 row with 轴数 "1" becomes a single expanded row. Its cells hold
                        // that item's value for each axis, taken in ascending axis order from
                        // level-1 rows with the same type, title and item.
                        CollapseDataGridViewRow row01 = new CollapseDataGridViewRow();
                        row01.IsCollapse = false;
                        System.Windows.Forms.DataGridViewTextBoxCell cellItem = new System.Windows.Forms.DataGridViewTextBoxCell();
                        cellItem.Value = configitem;
                        Font dtlFont = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | System.Drawing.FontStyle.Bold);
                        cellItem.Style.Font = dtlFont;
                        row01.Cells.Add(cellItem);
                        cellItem.ReadOnly = true;
                        //不同轴数配置的曾显示数目有差别
                        for (int i = 1; i <= axisnumber; i++)
                        {
                            foreach (DataRow row1 in m_table.Rows)
                            {
                                string configtype1 = row1["配置类型"].ToString();
                                string titleName1 = row1["配置名称"].ToString();
                                strContext0 = titleName1;
                                GlobalVariables.g_LangManager.GetGridContext(strContext0, ref strContext0);
                                titleName1 = strContext0;
                                string configitem1 = row1["配置项"].ToString();
                                strContext0 = configitem1;
                                GlobalVariables.g_LangManager.GetGridContext(strContext0, ref strContext0);
                                configitem1 = strContext0;
                                string configlevel1 = row1["级别"].ToString();
                                string configvalue1 = row1["配置值"].ToString();
                                strContext0 = configvalue1;
                                GlobalVariables.g_LangManager.GetGridContext(strContext0, ref strContext0);
                                configvalue1 = strContext0;
                                string controltype1 = row1["控件类型"].ToString();
                                string desc1 = row1["内容"].ToString();
                                int control1 = Int32.Parse(controltype1);
                                string axisnum1 = row1["轴数"].ToString();
                                int axisCount1 = Int32.Parse(axisnum1);
                                if (configtype1 == configType && titleName1 == titleName && configitem1 == configitem && configlevel1 == "1" && axisCount1 == i)
                                {
                                    switch (control1)
                                    {
                                        case (int)ControlType.LabelType:
                                            break;
                                        case (int)ControlType.TextBoxType:
                                            DataGridViewCell cell11 = new DataGridViewTextBoxCell();
                                            cell11.Value = configvalue1;
                                            row01.Cells.Add(cell11);
                                            break;
                                        case (int)ControlType.ComboBoxType:
                                            DataGridViewComboBoxCell cell12 = new DataGridViewComboBoxCell();
                                            string[] parameters = desc1.Split(new Char[] { ';' });
                                            cell12.Value = configvalue1;
                                            for (int j = 0, jMax = parameters.Count(); j < jMax; j++)
                                            {
                                                strContext0 = parameters[j];
                                                GlobalVariables.g_LangManager.GetGridContext(strContext0, ref strContext0);
                                                parameters[j] = strContext0;
                                                cell12.Items.Add(parameters[j]);
                                            }
                                            row01.Cells.Add(cell12);
                                            break;
                                        case (int)ControlType.CheckBoxType:
                                            DataGridViewCheckBoxCell cell13 = new DataGridViewCheckBoxCell();
                                            cell13.Value = true;
                                            if (configvalue1 == "0")
                                            {
                                                cell13.Value = false;
                                            }
                                            row01.Cells.Add(cell13);
                                            break;
                                        case (int)ControlType.ButtonType:
                                            DataGridViewButtonCell cell14 = new DataGridViewButtonCell();
                                            row01.Cells.Add(cell14);
                                            break;
                                    }
                                }
                            }

                        }
                        // Added directly as a top-level row with no children.
                        dgv.Rows.Add(row01);

                    }
                }
            }
        }

        /// <summary>
        /// 写表函数，对修改的值进行同步数据
        /// </summary>
        /// <param name="index">参数DataGridView索引</param>
        /// <param name="title">标题行名称</param>
        /// <param name="value">修改后的值</param>
        /// <param name="group">修改哪一组中的值</param>
        private void writeTable(int index, string title, string value, string group)
        {
            // The grid shows localized text, so each table row's title and item are localized
            // before they are compared with the edited row's name.
            string strContext = "";
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string configtype = row["配置类型"].ToString();
                    string titleName = row["配置名称"].ToString();
                    strContext = titleName;
                    GlobalVariables.g_LangManager.GetGridContext(strContext, ref strContext);
                    titleName = strContext;
                    string configitem = row["配置项"].ToString();
                    strContext = configitem;
                    GlobalVariables.g_LangManager.GetGridContext(strContext, ref strContext);
                    configitem = strContext;
                    string configvalue = row["配置值"].ToString();
                    strContext = configvalue;
                    GlobalVariables.g_LangManager.GetGridContext(strContext, ref strContext);
                    configvalue = strContext;
                    string desc = row["内容"].ToString();
                    string axisnum = row["轴数"].ToString();
                    int axisCount = Int32.Parse(axisnum);
                    // A row is written when its type equals group, its 轴数 equals the grid column
                    // index and its item matches. 级别 is not checked, so every level with that item
                    // and axis gets the value. Example: unchecking column 1 of item X gives
                    // writeTable(1, X, "False", "3"), and every type-3, axis-1 row for X gets 配置值
                    // "0".
                    if (configtype == group && axisCount == index && title == configitem)
                    {
                        // Check box cells report "True" or "False"; they are stored as "1" or "0",
                        // the form creatGridView reads back.
                        if (value == "False")
                        {
                            value = "0";
                        }
                        if (value == "True")
                        {
                            value = "1";
                        }
                        strContext = value;
                        // The value is passed through GetGridStrName before it replaces 配置值; the
                        // text returned is what gets stored.
                        GlobalVariables.g_LangManager.GetGridStrName(strContext, ref strContext);
                        value = strContext;
                        row["配置值"] = value;
                    }
                }
            }
        }
        private void handDataGridView_CellValueChanged(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
        {
            // Column 0 holds the item name and columns 1 and up hold axes 1 and up, so the column
            // index is passed straight through as the axis number.
            string newvalue = this.handDataGridView.Rows[e.RowIndex].Cells[e.ColumnIndex].Value.ToString();
            string title = this.handDataGridView.Rows[e.RowIndex].Cells[0].Value.ToString();
            string group = "3";
            writeTable(e.ColumnIndex, title, newvalue, group);
        }

        //开始运动
        private void startBtn_Click(object sender, EventArgs e)
        {
            // Every multiplier box is checked before anything else. A single bad box stops the
            // start with a message and no card call.
            int[] handmulti = new int[this.m_totalAxisNum];
            int inmode = 0;
            int channel = 0;
            bool multi = false;

            try
            {
                for (int i = 0; i < this.m_totalAxisNum; i++)
                {
                    // Non-numeric text throws into the catch below; an out-of-range value returns
                    // from inside the loop.
                    handmulti[i] = Convert.ToInt32(m_handWheelMulti[i].Text);
                    if (handmulti[i] > 100 || handmulti[i] < -100)
                    {
                        string strPrompt = "手轮倍率请输入一个在-100到100之间的数";
                        string strCaption = "提示";
                        GlobalVariables.g_LangManager.GetPromptContext(strPrompt, ref strPrompt);
                        GlobalVariables.g_LangManager.GetPromptContext(strCaption, ref strCaption);
                        MessageBox.Show(strPrompt, strCaption);
                        return;
                    }
                }

            }
            catch
            {

                string strPrompt = "参数输入错误";
                string strCaption = "提示";
                GlobalVariables.g_LangManager.GetPromptContext(strPrompt, ref strPrompt);
                GlobalVariables.g_LangManager.GetPromptContext(strCaption, ref strCaption);
                MessageBox.Show(strPrompt, strCaption);
                return;
            }

            // Reads three handwheel settings from the raw table text. A missing row or an unknown
            // value keeps the defaults above: single axis, channel 0 and input mode 0.
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string configtype = row["配置类型"].ToString();
                    string titleName = row["配置名称"].ToString();
                    string configitem = row["配置项"].ToString();
                    string configvalue = row["配置值"].ToString();
                    string desc = row["内容"].ToString();
                    string axisnum = row["轴数"].ToString();
                    int axisCount = int.Parse(axisnum);

                    if (configtype == "3" && titleName == "手轮配置" && configitem == "手轮关联轴数")
                    {
                        if (configvalue == "单轴")
                        {
                            multi = false;
                        }
                        if (configvalue == "多轴")
                        {
                            multi = true;
                        }
                    }

                    // "通道0" maps to channel 0 and "通道1" to channel 1.
                    if (configtype == "3" && titleName == "手轮配置" && configitem == "手轮输入通道")
                    {
                        if (configvalue == "通道0")
                        {
                            channel = 0;
                        }
                        if (configvalue == "通道1")
                        {
                            channel = 1;
                        }

                    }
                    if (configtype == "3" && titleName == "手轮配置" && configitem == "手轮输入模式")
                    {
                        // "AB相" maps to input mode 0 and "脉冲+方向" to input mode 1.
                        if (configvalue == "AB相")
                        {
                            inmode = 0;
                        }
                        if (configvalue == "脉冲+方向")
                        {
                            inmode = 1;
                        }

                    }

                }
            }
            //判断轴选择
            int hasAxis = 0;
            // Single mode refuses more than one checked axis. With no axis checked there is no
            // message, and the card branches below find nothing to move.
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                if (m_axisCheck[i].Checked)
                {
                    hasAxis++;
                }
            }
            if (!multi && hasAxis > 1)
            {
                string strPrompt = "单轴操作只能选择一个轴";
                string strCaption = "提示";
                GlobalVariables.g_LangManager.GetPromptContext(strPrompt, ref strPrompt);
                GlobalVariables.g_LangManager.GetPromptContext(strCaption, ref strCaption);
                MessageBox.Show(strPrompt, strCaption);
                return;
            }

            // The -1 check comes after the settings and selection checks, so their messages still
            // appear when no card is set.
            if (m_cardNo == -1)
            {
                return;
            }
            // 指定轴配置速度
            ushort cardNo = (ushort)m_cardNo;
            ushort sysAxisNum = 6;

            //通道有配置数据确定
            CardFunction.m_LTDMC.get_handwheel_channel(cardNo, ref sysAxisNum);
            /*处理轴卡运动函数*/
            if (((m_cardType == "DMC3400") || (m_cardType == "DMC3600") || (m_cardType == "DMC3800") || (m_cardType == "DMC3C00") || (m_cardType == "DMC5600")
                || (m_cardType == "DMC5400") || (m_cardType == "DMC5800") || (m_cardType == "DMC5C00") || (m_cardType == "DMC3410") || (m_cardType == "DMC5410"))
                || (m_cardType == "DMC5801")|| (m_cardType == "DMC5401"))
            {
                // In multi mode the checked axes are gathered in ascending order with their
                // multipliers. Example: axes 0 and 1 checked with 10 and -5 give axis {0,1} and
                // mulit {10,-5}. The channel, the mode and both arrays are set, then
                // handwheel_move starts on axis[0].
                if (multi != false)
                {
                    int hasselectModel = 0;
                    for (int i = 0; i < m_totalAxisNum; i++)
                    {
                        if (m_axisCheck[i].Checked)
                        {
                            hasselectModel++;

                        }
                    }
                    ushort[] axis = new ushort[hasselectModel];
                    int[] mulit = new int[hasselectModel];
                    if (hasselectModel > 0)
                    {
                        int j = 0;
                        for (int i = 0; i < m_totalAxisNum; i++)
                        {
                            if (m_axisCheck[i].Checked)
                            {
                                axis[j] = (ushort)i;
                                // Parses the box text again; it was validated above, so it matches
                                // handmulti.
                                mulit[j] = Convert.ToInt32(m_handWheelMulti[i].Text);
                                j++;
                            }
                        }
                        CardFunction.m_LTDMC.set_handwheel_channel(cardNo, (ushort)channel);
                        CardFunction.m_LTDMC.set_handwheel_inmode_extern(cardNo, (ushort)inmode, (ushort)hasselectModel, axis, mulit);
                        CardFunction.m_LTDMC.handwheel_move(cardNo, axis[0]);
                    }
                }
                else
                {
                    // Single mode uses the lowest checked axis. The channel is set first, then the
                    // input mode with that axis's multiplier, then the move is started.
                    int selectaxis = -1;
                    for (int i = 0; i < m_totalAxisNum; i++)
                    {
                        if (m_axisCheck[i].Checked)
                        {
                            selectaxis = i;
                            break;
                        }
                    }
                    if (selectaxis >= 0)
                    {
                        CardFunction.m_LTDMC.set_handwheel_channel(cardNo, (ushort)channel);
                        CardFunction.m_LTDMC.set_handwheel_inmode(cardNo, (ushort)selectaxis, (ushort)inmode, handmulti[selectaxis], 0);
                        CardFunction.m_LTDMC.handwheel_move(cardNo, (ushort)selectaxis);
                    }
                }
            }


            /*处理2410C运动函数*/
            if (m_cardType == "DMC2410C")
            {
                // The m_2410C branch ignores the multi setting and sends no channel call. It
                // always drives the lowest checked axis: it sets that axis's mode and multiplier,
                // reads the mode back with get_handwheel_inmode, then starts the move.
                int selectaxis = -1;
                for (int i = 0; i < m_totalAxisNum; i++)
                {
                    if (m_axisCheck[i].Checked)
                    {
                        selectaxis = i;
                        break;
                    }
                }
                if (selectaxis >= 0)
                {
                    CardFunction.m_2410C.set_handwheel_inmode(cardNo, (ushort)selectaxis, (ushort)inmode, handmulti[selectaxis], 0);
                    double encoder = 0;
                    ushort handinmode = 0;
                    int hvnum = 0;
                    CardFunction.m_2410C.get_handwheel_inmode(cardNo, (ushort)selectaxis, ref handinmode, ref hvnum, ref encoder);
                    CardFunction.m_2410C.handwheel_move(cardNo, (ushort)selectaxis);
                }
            }

            /*处理5480轴卡运动函数*/
            if (m_cardType == "DMC5480")
            {
                // Same sequence as the m_2410C branch, sent to m_5480.
                int selectaxis = -1;
                for (int i = 0; i < m_totalAxisNum; i++)
                {
                    if (m_axisCheck[i].Checked)
                    {
                        selectaxis = i;
                        break;
                    }
                }
                if (selectaxis >= 0)
                {
                    CardFunction.m_5480.set_handwheel_inmode(cardNo, (ushort)selectaxis, (ushort)inmode, handmulti[selectaxis], 0);
                    double encoder = 0;
                    ushort handinmode = 0;
                    int hvnum = 0;
                    CardFunction.m_5480.get_handwheel_inmode(cardNo, (ushort)selectaxis, ref handinmode, ref hvnum, ref encoder);
                    CardFunction.m_5480.handwheel_move(cardNo, (ushort)selectaxis);
                }
            }
        }
        private void workTimer_Tick(object sender, EventArgs e)
        {
            // Arrays of 100 cap m_totalAxisNum at 100 here. They are rebuilt on every tick, so
            // only the text of the position boxes carries over between ticks.
            long[] curaxispos = new long[100];
            long[] prevaxispos = new long[100];
            int[] axisdone = new int[100];
            int j = 0;
            int needupdate = 0;
            if (m_cardNo == -1)
            {
                return;
            }
            ushort cardNo = (ushort)m_cardNo;

            j = 0;
            for (; j < m_totalAxisNum; j++)
            {
                // The previous positions come from the boxes' text, which LayoutUI starts at "0"
                // and this handler rewrites.
                prevaxispos[j] = int.Parse(m_position[j].Text);
            }

            j = 0;
            for (; j < m_totalAxisNum; j++)
            {
                /*轴卡处理*/
                if (((m_cardType == "DMC3400") || (m_cardType == "DMC3600") || (m_cardType == "DMC3800") || (m_cardType == "DMC3C00") || (m_cardType == "DMC5600")
                    || (m_cardType == "DMC5400") || (m_cardType == "DMC5800") || (m_cardType == "DMC5C00") || (m_cardType == "DMC3410") || (m_cardType == "DMC5410"))
                    || (m_cardType == "DMC5801") || (m_cardType == "DMC5401"))
                {
                    // Position and done flag are read for each axis from the card picked by
                    // m_cardType. With no matching type both stay 0, so the LED shows led_up and
                    // the positions read 0.
                    curaxispos[j] = CardFunction.m_LTDMC.get_position(cardNo, (ushort)j);
                    axisdone[j] = CardFunction.m_LTDMC.check_done(cardNo, (ushort)j);
                }
                /*2410C处理*/
                if (m_cardType == "DMC2410C")
                {
                    curaxispos[j] = CardFunction.m_2410C.get_position(cardNo, (ushort)j);
                    axisdone[j] = CardFunction.m_2410C.check_done(cardNo, (ushort)j);
                }
                /*5480轴卡处理*/
                if (m_cardType == "DMC5480")
                {
                    curaxispos[j] = CardFunction.m_5480.get_position(cardNo, (ushort)j);
                    axisdone[j] = CardFunction.m_5480.check_done(cardNo, (ushort)j);
                }
                // Any axis whose position differs sets the flag. For example, a box showing 0 and
                // a reading of 250 cause every box to be rewritten.
                if (curaxispos[j] != prevaxispos[j])
                {
                    needupdate = 1;
                }
            }
            j = 0;
            for (; j < m_totalAxisNum; j++)
            {
                // check_done returning 0 shows led_up; any other value shows led_down.
                if (axisdone[j] == 0)

                {
                    m_statusPic[j].BackgroundImage = global::FenroFen.Properties.Resources.led_up;
                }
                else
                {
                    m_statusPic[j].BackgroundImage = global::FenroFen.Properties.Resources.led_down;
                }
            }
            // Boxes are rewritten only when some position changed, so unchanged text is left alone
            // on each 10 ms tick.
            if (needupdate != 0)
            {
                j = 0;
                for (; j < m_totalAxisNum; j++)
                {
                    m_position[j].Text = curaxispos[j].ToString();
                }
                needupdate = 0;
            }
        }

        private void stopBtn_Click(object sender, EventArgs e)
        {
            // Arrays of 32 cap the axes this handler can handle at 32.
            int[] selectaxis = new int[32];
            int i = 0;
            int mode = 1;
            double[] decel = new double[32];
            //获取轴参数的减速时间
            for (i = 1; i <= this.m_totalAxisNum; i++)
            {
                // For each axis from 1 to m_totalAxisNum, decel[i - 1] takes 配置值 from a matching
                // row. A row matches if it has type "5", title "单轴运动参数设置" and item "加速度", or item
                // "加速时间(s)" with any type, for that axis. A later match in table order overwrites
                // an earlier one, and double.Parse throws on non-numeric text.
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow row in m_table.Rows)
                    {
                        string configtype = row["配置类型"].ToString();
                        string titleName = row["配置名称"].ToString();
                        string configitem = row["配置项"].ToString();
                        string axisnum = row["轴数"].ToString();
                        string configvalue = row["配置值"].ToString();
                        int axisCount = int.Parse(axisnum);
                        if ((configtype == "5" && titleName == "单轴运动参数设置" && configitem == "加速度" && axisCount == i)
                            || (configitem == "加速时间(s)" && axisCount == i))
                        {
                            // Axis i in the table is stored at index i - 1, matching the 0-based
                            // loop below; axis 1 goes to decel[0].
                            decel[i - 1] = double.Parse(configvalue);
                        }
                    }
                }
            }

            for (i = 0; i < this.m_totalAxisNum; i++)
            {
                // Only checked axes are stopped; unchecked axes keep their current motion.
                if (m_axisCheck[i].Checked == true)
                {
                    selectaxis[i] = 1;
                }
                else
                {
                    selectaxis[i] = 0;
                }
            }
            //手轮运动停止后，将选中轴的缓停止
            if (m_cardNo == -1)
            {
                return;
            }
            ushort cardNo = (ushort)m_cardNo;

            for (i = 0; i < this.m_totalAxisNum; i++)
            {
                if (selectaxis[i] == 1)
                {
                    if (((m_cardType == "DMC3400") || (m_cardType == "DMC3600") || (m_cardType == "DMC3800") || (m_cardType == "DMC3C00") || (m_cardType == "DMC5600")
                        || (m_cardType == "DMC5400") || (m_cardType == "DMC5800") || (m_cardType == "DMC5C00") || (m_cardType == "DMC3410")|| (m_cardType == "DMC5410"))
                        || (m_cardType == "DMC5801") || (m_cardType == "DMC5401"))
                    {
                        // Mode 1 is passed for every card type. Only the m_5480 call also passes
                        // the axis's value from decel; the others pass 0.
                        CardFunction.m_LTDMC.stop(cardNo, (ushort)i, (ushort)mode, 0);
                    }
                    if (m_cardType == "DMC2410C")
                    {
                        CardFunction.m_2410C.stop(cardNo, (ushort)i, (ushort)mode, 0);
                    }
                    if (m_cardType == "DMC5480")
                    {
                        CardFunction.m_5480.stop(cardNo, (ushort)i, (ushort)mode, decel[i]);
                    }
                }
            }
        }

        private void clearBtn_Click(object sender, EventArgs e)
        {
            if (m_cardNo == -1)
            {
                return;
            }

            if (m_cardNo == -1)
            {
                return;
            }

            // Every axis, checked or not, has its position set to 0 on the card matched by
            // m_cardType. The next timer tick sees the change and shows 0.
            int i = 0;
            ushort cardNo = (ushort)m_cardNo;

            for (i = 0; i < this.m_totalAxisNum; i++)
            {
                if (((m_cardType == "DMC3400") || (m_cardType == "DMC3600") || (m_cardType == "DMC3800") || (m_cardType == "DMC3C00") || (m_cardType == "DMC5600")
                    || (m_cardType == "DMC5400") || (m_cardType == "DMC5800") || (m_cardType == "DMC5C00") || (m_cardType == "DMC3410") || (m_cardType == "DMC5410"))
                    || (m_cardType == "DMC5801") || (m_cardType == "DMC5401"))
                {
                    CardFunction.m_LTDMC.set_position(cardNo, (ushort)i, 0);
                }
                if (m_cardType == "DMC2410C")
                {
                    CardFunction.m_2410C.set_position(cardNo, (ushort)i, 0);
                }
                if (m_cardType == "DMC5480")
                {
                    CardFunction.m_5480.set_position(cardNo, (ushort)i, 0);
                }
            }
        }
        /// <summary>
        /// 点击下拉框按下F4
        /// </summary>
        private void handDataGridView_CellEnter(object sender, DataGridViewCellEventArgs e)
        {
            DataGridView datagridview = (DataGridView)sender;
            // Entering a combo cell sends F4, the DataGridView key that drops down the list, so a
            // single click opens the choices.
            if (datagridview.Rows[e.RowIndex].Cells[e.ColumnIndex] is DataGridViewComboBoxCell)
            {
                SendKeys.Send("{F4}");
            }
        }

        /// <summary>
        /// 打开帮助
        /// </summary>
        private void helpBtn_Click(object sender, EventArgs e)
        {
            String strFile = "motionHelp.chm";
            // Opens the keyword index of motionHelp.chm at the keyword "手轮运动".
            Help.ShowHelp(this, strFile, HelpNavigator.KeywordIndex, "手轮运动");
        }
    }
}
