/*
 * Runs a single-axis position-compare test page with three parts: a parameter grid built from the
 * DataTable mainForm.m_tableList[mainForm.m_curindex], a strip where clicks add compare positions,
 * and buttons that configure the comparator, clear points, start or stop a run and zero counters.
 * Grid edits are written back into that DataTable, and the hardware handlers read their settings
 * from the table rather than from the grid. A 10 ms timer polls the card into text boxes that also
 * hold the last-seen values and drive the strip's red marker. Start runs testMoving on a worker
 * thread over a locked copy of the clicked points.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Threading;
using System.Windows.Forms;
using System.Data;
using MyDataGridView;

namespace FenroFen
{

    /// <summary>
    /// The host sets m_cardNo and m_cardType. A card number of -1 makes every hardware handler here
    /// return before touching a card. The card-type string picks which CardFunction member receives
    /// each call: m_LTDMC, m_2410C, m_5480 or m_1C80. When the string matches no branch, no call is
    /// made for that step.
    /// </summary>
    public class compareSinLower : UserControl
    {
        /// <summary>
        /// Cast to ushort before each card call; -1 is the no-card value that the handlers test
        /// first.
        /// </summary>
        public int m_cardNo;
        /// <summary>
        /// Compared by exact string equality against the literals listed in each branch. One group
        /// of strings routes to CardFunction.m_LTDMC, and single strings route to m_2410C, m_5480
        /// or m_1C80.
        /// </summary>
        public string m_cardType;

        /// <summary>
        /// Sizes the per-axis arrays and fills axisNumCombo with 0..m_totalAxisNum-1. It also
        /// bounds the loops that read 1-based 轴数 rows, so table axis n maps to card axis n-1.
        /// </summary>
        public int m_totalAxisNum = 2;

        /// <summary>
        /// Only the starting value of remainPointTextBox and of the status grid's remaining-points
        /// row. A tick that sees a changed position or compare point overwrites the text box.
        /// </summary>
        public int m_comNum = 256;


        /// <summary>
        /// Number of entries 0..m_outNum-1 in ActParaCom. The selected index also serves as the
        /// output bit tested in workTimer_Tick, so with 16 entries the shift covers bits 0..15.
        /// </summary>
        public int m_outNum = 16;

        /// <summary>
        /// Pixel size of scopeComPic, captured once in Load. The paint handler sizes its off-screen
        /// bitmap from these cached values, so a later resize of the picture box is not picked up.
        /// </summary>
        private int m_nPageWidth;
        private int m_nPageHeight;
        /// <summary>
        /// Double copies used in the pixel/pulse mapping. m_duPageBottom equals the pixel height,
        /// so y = m_duPageBottom - m_midYPos lands on row m_midYPos counted from the top.
        /// </summary>
        private double m_duPageWidth;

        private double m_duPageHeight;
        private double m_duPageLeft;
        private double m_duPageBottom;
        private double m_duPageTop;
        private double m_duPageRight;
        /// <summary>
        /// Pulse values at the strip's left and right edges, set by getScale from m_xMinus and
        /// m_xPlus.
        /// </summary>
        private int m_posPageLeft;
        private int m_posPageBottom;
        private int m_posPageTop;
        private int m_posPageRight;

        /// <summary>
        /// Pulses shown right of zero. Together with m_xMinus it spans the strip, e.g. 2000 + 2000
        /// = 4000 pulses over 772 pixels; picParamBtn_Click lets the user change both.
        /// </summary>
        public int m_xPlus = 2000;

        /// <summary>
        /// Pulses shown left of zero; getScale puts the left edge at -m_xMinus.
        /// </summary>
        public int m_xMinus = 2000;

        /// <summary>
        /// Pulse positions clicked on the strip, in click order, and the first one is drawn larger.
        /// Adds, clears and testMoving's copy take a lock on this list because the worker thread
        /// reads it.
        /// </summary>
        private List<int> m_comPtList = new List<int>();

        /// <summary>
        /// Emptied by Load, comClearPointBtn_Click and testMoving; nothing in this class adds to
        /// it.
        /// </summary>
        private List<int> m_comedPtList = new List<int>();

        /// <summary>
        /// Set true by a left click in the strip's click band. testMoving breaks out of its point
        /// loop while this is false, so a run moves nothing until the strip has been clicked at
        /// least once.
        /// </summary>
        private bool m_bMove;

        /// <summary>
        /// Pulses per pixel, recomputed by getScale at each paint. pointIn and the mouse handler
        /// use whatever value the last paint left.
        /// </summary>
        private double m_xScale = 1;

        /// <summary>
        /// Pixel row of the red axis line. Points are drawn on it, and clicks more than 5 pixels
        /// above or below it are ignored.
        /// </summary>
        private int m_midYPos = 56;

        /// <summary>
        /// True while a worker run is active, and comStartBtn_Click starts no second thread while
        /// it is set. It is cleared by comStopBtn_Click and at the end of testMoving.
        /// </summary>
        private bool m_bComMove = false;

        /// <summary>
        /// Worker created by comStartBtn_Click. comStopBtn_Click aborts it, and testMoving calls
        /// Abort on it when it finishes.
        /// </summary>
        public Thread myThread;

        /// <summary>
        /// Taken from mainForm's static list when the control is constructed, before
        /// InitializeComponent runs, so that list and index must already be set. Edits made here
        /// change that same DataTable object.
        /// </summary>
        private DataTable m_table = mainForm.m_tableList[mainForm.m_curindex];

        private int m_statusIndex;

        private IContainer components;

        /// <summary>
        /// Parameter grid filled by creatSinCompareDgv from rows whose 配置类型 is "4" or "5".
        /// </summary>
        private CollapseDataGridView sinCompareDgv;

        /// <summary>
        /// Status grid built in Load but disabled there; InitializeComponent makes it invisible.
        /// </summary>
        private DataGridView comStatusDgv;

        /// <summary>
        /// Ticks on the UI thread every 10 ms once Load enables it.
        /// </summary>
        private System.Windows.Forms.Timer workTimer;

        private GroupBox groupBox1;

        private RadioButton posRadio2;

        private RadioButton posRadio1;

        private GroupBox groupBox2;

        private RadioButton stopRadio2;

        private RadioButton stopRadio1;

        private GroupBox groupBox3;

        private RadioButton commandRadio2;

        private RadioButton commandRadio1;

        private Button comConfigBtn;

        private Button comAddPointBtn;

        private Button comClearPointBtn;

        private Button comStartBtn;

        private Button comStopBtn;

        private Button comClearBtn;

        private ComboBox axisNumCombo;

        private Label label1;

        private PictureBox scopeComPic;

        private Button picParamBtn;

        private ComboBox ActionCom;

        private ComboBox ActParaCom;

        private Label label2;

        private Label label3;

        private Label label4;

        private TextBox curposText;

        private Label label5;

        private TextBox remainPointTextBox;

        private Label label6;

        private TextBox runnedPointTextBox;

        private Label label7;

        private TextBox composText;

        private Label label8;

        private TextBox selectXposTextBox;

        private PictureBox outputStatus;

        private PictureBox xStatusPic;

        private Label label9;

        private Button helpBtn;

        /// <summary>
        /// InitializeComponent creates and wires the child controls. The grids, combos and timer
        /// are only filled and started later, in compareSinLower_Load.
        /// </summary>
        public compareSinLower()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Order matters here. The text boxes get "0" before the timer starts, since workTimer_Tick
        /// and drawCurrentPoint parse them as integers. The grids are built before
        /// GlobalVariables.openGrid receives sinCompareDgv, and the page sizes are cached before
        /// the first paint uses them.
        /// </summary>
        private void compareSinLower_Load(object sender, EventArgs e)
        {
            curposText.Text = "0";
            composText.Text = "0";
            selectXposTextBox.Text = "0";
            // Shows m_comNum until the first tick whose position or compare point differs from the
            // text boxes.
            remainPointTextBox.Text = m_comNum.ToString();
            runnedPointTextBox.Text = "0";
            m_comPtList.Clear();
            m_comedPtList.Clear();


            // Each item value equals its index, and the handlers use SelectedIndex directly as the
            // card axis number.
            for (int index = 0; index < m_totalAxisNum; index++)
            {
                axisNumCombo.Items.Add(index);
            }
            axisNumCombo.SelectedIndex = 0;

            // Action codes offered for the comparator. testMoving parses SelectedItem back to
            // ushort, and index 2 preselects 3; of these codes, 13 is the one the m_2410C branch
            // of testMoving leaves without raising ActPara.
            ActionCom.Items.Add(1);
            ActionCom.Items.Add(2);
            ActionCom.Items.Add(3);
            ActionCom.Items.Add(5);
            ActionCom.Items.Add(6);
            ActionCom.Items.Add(7);
            ActionCom.Items.Add(8);
            ActionCom.Items.Add(13);
            ActionCom.SelectedIndex = 2;
            // Items are 0..m_outNum-1, so SelectedIndex equals the item value.
            for (int index = 0; index < m_outNum; index++)
            {
                ActParaCom.Items.Add(index);
            }
            // The items were added as boxed ints, so setting SelectedItem to 0 finds the equal
            // item and selects the first entry.
            ActParaCom.SelectedItem = 0;

            creatSinCompareDgv(sinCompareDgv);
            creatComStatusDgv(comStatusDgv);
            GlobalVariables.openGrid(sinCompareDgv);
            comStatusDgv.Enabled = false;
            // Cached once here; nothing in this class updates these fields after a resize.
            m_nPageWidth = scopeComPic.Width;
            m_nPageHeight = scopeComPic.Height;
            m_duPageWidth = Convert.ToDouble(m_nPageWidth);
            m_duPageHeight = Convert.ToDouble(m_nPageHeight);
            m_duPageLeft = 0;
            m_duPageBottom = Convert.ToDouble(m_nPageHeight);
            m_duPageTop = 0;
            m_duPageRight = Convert.ToDouble(m_nPageWidth);
            m_xMinus = 2000;
            m_xPlus = 2000;
            workTimer.Enabled = true;
            workTimer.Interval = 10;
            // Runs last, so it translates the control texts after the layout code and this method
            // have set them.
            setString();
        }

        /// <summary>
        /// Passes each control's Text through GlobalVariables.g_LangManager.GetControlContext,
        /// using the same string as input and ref output, and writes the result back. It covers the
        /// control's direct children and the children of groupBox1, groupBox2 and groupBox3. Grid
        /// headers and cells go through GetGridContext where the grids are built.
        /// </summary>
        private void setString()
        {
            string str = Text;
            foreach (Control c in Controls)
            {
                str = c.Text;
                GlobalVariables.g_LangManager.GetControlContext(str, ref str);
                c.Text = str;
            }

            foreach (Control c in groupBox1.Controls)
            {
                str = c.Text;
                GlobalVariables.g_LangManager.GetControlContext(str, ref str);
                c.Text = str;
            }

            foreach (Control c in groupBox2.Controls)
            {
                str = c.Text;
                GlobalVariables.g_LangManager.GetControlContext(str, ref str);
                c.Text = str;
            }

            foreach (Control c in groupBox3.Controls)
            {
                str = c.Text;
                GlobalVariables.g_LangManager.GetControlContext(str, ref str);
                c.Text = str;
            }
        }

        /// <summary>
        /// Builds the status grid. Columns come from rows whose 配置类型 is "0": one label column plus
        /// one column per axis. Five unbound rows follow: current position, current compare point,
        /// compared count, remaining points and axis state.
        /// </summary>
        private void creatComStatusDgv(DataGridView dgv)
        {
            // Stays 2 when no row has 配置类型 "0", and a parsed value below 2 is raised to 2.
            int axisnum = 2;
            string str = Text;
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow dr in m_table.Rows)
                {
                    string type = dr["配置类型"].ToString();

                    if (type == "0")
                    {
                        string axisnumStr = dr["轴数"].ToString();
                        // int.Parse throws FormatException when 轴数 is not an integer, and that
                        // exception propagates out of Load.
                        axisnum = int.Parse(axisnumStr);
                        if (axisnum < 2)
                        {
                            axisnum = 2;
                        }
                        // Each row with 配置类型 "0" inserts a fresh label column at position 0 and
                        // its axis columns after it, so the column set repeats once per such row.
                        DataGridViewColumn column = new DataGridViewTextBoxColumn();
                        column.HeaderText = "轴信息";
                        str = column.HeaderText;
                        GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                        column.HeaderText = str;
                        column.SortMode = DataGridViewColumnSortMode.NotSortable;
                        column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                        column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                        // A new column starts at the default width of 100, so this gives 110. A
                        // 772-pixel grid then leaves 772 - 110 - 25 = 637 pixels, split by integer
                        // division into 318 each for 2 axes.
                        column.Width = column.Width + 10;
                        int width = dgv.Width - column.Width - 25;
                        dgv.Columns.Insert(0, column);

                        for (int j = 0; j < axisnum; j++)
                        {
                            column = new DataGridViewTextBoxColumn();
                            column.HeaderText = "#" + j.ToString();
                            column.Width = width / axisnum;
                            column.SortMode = DataGridViewColumnSortMode.NotSortable;
                            column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                            column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                            dgv.Columns.Insert(j + 1, column);
                        }
                    }
                }
            }
            // Cleared and unbound before unbound rows are added, so the new rows are not mixed
            // with earlier content or a data source.
            dgv.Rows.Clear();
            dgv.DataSource = null;
            DataGridViewRow dgvr = new DataGridViewRow();
            DataGridViewTextBoxCell dgvtc = new DataGridViewTextBoxCell();
            // Only this first label goes through GetGridContext; the other four row labels stay as
            // written.
            dgvtc.Value = "当前位置(pulse)";
            str = dgvtc.Value.ToString();
            GlobalVariables.g_LangManager.GetGridContext(str, ref str);
            dgvtc.Value = str;
            dgvr.Cells.Add(dgvtc);
            // The first four rows hold m_totalAxisNum value cells, while the axis-state row below
            // holds axisnum cells taken from the table.
            for (int i = 0; i < m_totalAxisNum; i++)
            {

                dgvtc = new DataGridViewTextBoxCell();
                dgvtc.Value = 0;
                dgvr.Cells.Add(dgvtc);
            }
            dgv.Rows.Add(dgvr);

            dgvr = new DataGridViewRow();
            dgvtc = new DataGridViewTextBoxCell();
            dgvtc.Value = "当前比较点";
            dgvr.Cells.Add(dgvtc);
            for (int i = 0; i < m_totalAxisNum; i++)
            {

                dgvtc = new DataGridViewTextBoxCell();
                // -1 shows that no compare point is current yet.
                dgvtc.Value = -1;
                dgvr.Cells.Add(dgvtc);
            }
            dgv.Rows.Add(dgvr);

            dgvr = new DataGridViewRow();
            dgvtc = new DataGridViewTextBoxCell();
            dgvtc.Value = "已比较点数";
            dgvr.Cells.Add(dgvtc);
            for (int i = 0; i < m_totalAxisNum; i++)
            {

                dgvtc = new DataGridViewTextBoxCell();
                dgvtc.Value = 0;
                dgvr.Cells.Add(dgvtc);
            }
            dgv.Rows.Add(dgvr);

            dgvr = new DataGridViewRow();
            dgvtc = new DataGridViewTextBoxCell();
            dgvtc.Value = "剩余比较点";
            dgvr.Cells.Add(dgvtc);
            for (int i = 0; i < m_totalAxisNum; i++)
            {

                dgvtc = new DataGridViewTextBoxCell();
                dgvtc.Value = m_comNum;
                dgvr.Cells.Add(dgvtc);
            }
            dgv.Rows.Add(dgvr);

            dgvr = new DataGridViewRow();
            dgvtc = new DataGridViewTextBoxCell();
            dgvtc.Value = "轴状态";
            dgvr.Cells.Add(dgvtc);
            for (int i = 0; i < axisnum; i++)
            {
                dgvtc = new DataGridViewTextBoxCell();
                dgvtc.Value = "停止";
                dgvr.Cells.Add(dgvtc);
            }
            dgv.Rows.Add(dgvr);

            // Clears the default first-cell selection so no status cell appears highlighted.
            dgv.ClearSelection();

        }

        /// <summary>
        /// Builds the parameter grid in two passes, type "5" rows then type "4", so type-5 groups
        /// come first. A level "1" row with 轴数 "0" becomes a gray collapsible header whose children
        /// are level "2" items with the same 配置名称 and 轴数 "1". A level "1" row with 轴数 "1" becomes a
        /// standalone row. Each value row gets one cell per axis i, taken from the row matching its
        /// name at 轴数 i. Titles and names are compared after translation on both sides.
        /// </summary>
        private void creatSinCompareDgv(DataGridView dgv)
        {
            // Column setup mirrors creatComStatusDgv, but the label column is gray and keeps its
            // default width. For example, 772 - 100 - 25 = 647 pixels are shared as 323 per column
            // for 2 axes.
            int axisnum = 2;
            string str = Text;
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow dr in m_table.Rows)
                {
                    string type = dr["配置类型"].ToString();

                    if (type == "0")
                    {
                        string axisnumStr = dr["轴数"].ToString();
                        axisnum = int.Parse(axisnumStr);
                        if (axisnum < 2)
                        {
                            axisnum = 2;
                        }
                        DataGridViewColumn column = new DataGridViewTextBoxColumn();
                        column.HeaderText = "参数项";
                        str = column.HeaderText;
                        GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                        column.HeaderText = str;
                        column.SortMode = DataGridViewColumnSortMode.NotSortable;
                        column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                        column.DefaultCellStyle.BackColor = Color.LightGray;
                        int width = dgv.Width - column.Width - 25;
                        dgv.Columns.Insert(0, column);

                        for (int j = 0; j < axisnum; j++)
                        {
                            column = new DataGridViewTextBoxColumn();
                            column.HeaderText = "#" + j.ToString();
                            column.Width = width / axisnum;
                            column.SortMode = DataGridViewColumnSortMode.NotSortable;
                            column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                            dgv.Columns.Insert(j + 1, column);
                        }
                    }
                }
            }
            // Rows are rebuilt from scratch; the columns added above stay.
            dgv.Rows.Clear();
            dgv.DataSource = null;
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow dr in m_table.Rows)
                {
                    string type = dr["配置类型"].ToString();
                    // 配置名称 is translated here and in the inner loops alike, so the equality tests
                    // between them still hold when a translation is active.
                    string title = dr["配置名称"].ToString();
                    GlobalVariables.g_LangManager.GetGridContext(title, ref title);
                    string name = dr["配置项"].ToString();
                    GlobalVariables.g_LangManager.GetGridContext(name, ref name);
                    string level = dr["级别"].ToString();
                    string value = dr["配置值"].ToString();
                    string list = dr["控件类型"].ToString();
                    string axisnumStr = dr["轴数"].ToString();

                    // Type-5 pass; the type-4 pass further down repeats the same shape.
                    if (type == "5")
                    {
                        if (level == "1")
                        {
                            // Header case: 轴数 "0" marks a group row whose values live in child
                            // rows rather than in its own cells.
                            if (axisnumStr == "0")
                            {
                                CollapseDataGridViewRow dgvr = new CollapseDataGridViewRow();
                                dgvr.DefaultCellStyle.BackColor = Color.LightGray;

                                // Set true for group headers here and false for standalone rows
                                // below.
                                dgvr.IsCollapse = true;
                                DataGridViewTextBoxCell t = new DataGridViewTextBoxCell();
                                t.Value = name;
                                // A new bold Font, derived from the grid's default font, is
                                // created for every header row.
                                Font newFontStyle = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);
                                t.Style.Font = newFontStyle;
                                dgvr.Cells.Add(t);
                                dgvr.ReadOnly = true;
                                // Scans the whole table once per header to find its children, and
                                // again once per axis per child to find the values. Build time
                                // therefore grows with the cube of the row count.
                                foreach (DataRow dr1 in m_table.Rows)
                                {
                                    string type1 = dr1["配置类型"].ToString();
                                    string title1 = dr1["配置名称"].ToString();
                                    GlobalVariables.g_LangManager.GetGridContext(title1, ref title1);
                                    string name1 = dr1["配置项"].ToString();
                                    GlobalVariables.g_LangManager.GetGridContext(name1, ref name1);
                                    string level1 = dr1["级别"].ToString();
                                    string value1 = dr1["配置值"].ToString();
                                    string list1 = dr1["控件类型"].ToString();
                                    string axisnumStr1 = dr1["轴数"].ToString();
                                    // Parsed for every row even though only the string is compared
                                    // next, so a non-integer 轴数 in any row throws here.
                                    int axisnum1 = int.Parse(axisnumStr1);

                                    if (type1 == "5")
                                    {
                                        if (title1 == title)
                                        {
                                            if (level1 == "2")
                                            {
                                                // The child item must carry 轴数 "1"; this row
                                                // supplies the item name, and the loop below
                                                // collects its per-axis values.
                                                if (axisnumStr1 == "1")
                                                {
                                                    DataGridViewRow temp = new DataGridViewRow();
                                                    DataGridViewTextBoxCell t1 = new DataGridViewTextBoxCell();
                                                    t1.Value = name1;
                                                    temp.Cells.Add(t1);
                                                    t1.ReadOnly = true;
                                                    // Axes are 1-based in the table: i runs 1..axisnum,
                                                    // and the value for axis i lands in grid column i.
                                                    // That is why writeTable can use the column index as
                                                    // 轴数.
                                                    for (int i = 1; i <= axisnum; i++)
                                                    {
                                                        foreach (DataRow dr2 in m_table.Rows)
                                                        {
                                                            string type2 = dr2["配置类型"].ToString();
                                                            string title2 = dr2["配置名称"].ToString();
                                                            GlobalVariables.g_LangManager.GetGridContext(title2, ref title2);
                                                            string name2 = dr2["配置项"].ToString();
                                                            GlobalVariables.g_LangManager.GetGridContext(name2, ref name2);
                                                            string level2 = dr2["级别"].ToString();
                                                            string value2 = dr2["配置值"].ToString();
                                                            // Values are translated before display, and
                                                            // writeTable maps them back with GetGridStrName when
                                                            // an edit is stored.
                                                            GlobalVariables.g_LangManager.GetGridContext(value2, ref value2);
                                                            string list2 = dr2["控件类型"].ToString();
                                                            string content2 = dr2["内容"].ToString();
                                                            // 控件类型 picks the cell kind: 0 adds no cell, 1 a text
                                                            // cell, 2 a combo box, 3 a check box and 4 a button.
                                                            // A value outside 0..4 also adds nothing, so the
                                                            // later values in that row shift one column left.
                                                            int list3 = int.Parse(list2);
                                                            string axisnumStr2 = dr2["轴数"].ToString();
                                                            int axisnum2 = int.Parse(axisnumStr2);
                                                            if (type2 == "5")
                                                            {
                                                                if (title2 == title && name2 == name1 && level2 == "2" && axisnum2 == i)
                                                                {
                                                                    switch (list3)
                                                                    {
                                                                        case 0:
                                                                            break;
                                                                        case 1:
                                                                            DataGridViewTextBoxCell tc = new DataGridViewTextBoxCell();
                                                                            tc.Value = value2;
                                                                            temp.Cells.Add(tc);
                                                                            break;
                                                                        case 2:
                                                                            #region
                                                                            DataGridViewComboBoxCell dgvcbc = new DataGridViewComboBoxCell();
                                                                            // 内容 is split on ';' into the combo items, each
                                                                            // translated, e.g. "A;B" gives the items "A" and
                                                                            // "B". The cell's value is set before the items are
                                                                            // filled.
                                                                            string[] strTemp = content2.Split(';');
                                                                            dgvcbc.Value = value2;
                                                                            for (int j = 0; j < strTemp.Count(); j++)
                                                                            {
                                                                                GlobalVariables.g_LangManager.GetGridContext(strTemp[j], ref strTemp[j]);
                                                                                dgvcbc.Items.Add(strTemp[j]);
                                                                            }
                                                                            temp.Cells.Add(dgvcbc);
                                                                            #endregion
                                                                            break;
                                                                        case 3:
                                                                            #region
                                                                            DataGridViewCheckBoxCell dgvccb = new DataGridViewCheckBoxCell();
                                                                            dgvccb.Value = true;
                                                                            // Only the exact stored string "0" unchecks the box;
                                                                            // any other stored value shows it checked.
                                                                            if (value2 == "0")
                                                                                dgvccb.Value = false;
                                                                            temp.Cells.Add(dgvccb);
                                                                            #endregion
                                                                            break;
                                                                        case 4:
                                                                            #region
                                                                            DataGridViewButtonCell dgvbc = new DataGridViewButtonCell();
                                                                            temp.Cells.Add(dgvbc);
                                                                            #endregion
                                                                            break;
                                                                        default:
                                                                            break;
                                                                    }
                                                                }
                                                            }
                                                        }
                                                    }
                                                    // The child is attached to the header row's own Rows
                                                    // collection, not to the grid. The header reaches
                                                    // the grid only after all its children are
                                                    // collected.
                                                    dgvr.Rows.Add(temp);
                                                }
                                            }
                                        }
                                    }
                                }
                                dgv.Rows.Add(dgvr);
                            }

                            // Standalone case: the level-1 row names the item, and its per-axis
                            // values come from level-1 rows with the same 配置名称 and 配置项 at each
                            // axis.
                            if (axisnumStr == "1")
                            {
                                CollapseDataGridViewRow dgvr = new CollapseDataGridViewRow();
                                dgvr.IsCollapse = false;
                                DataGridViewTextBoxCell t = new DataGridViewTextBoxCell();
                                t.Value = name;
                                Font newFontStyle = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);
                                t.Style.Font = newFontStyle;
                                dgvr.Cells.Add(t);
                                // Only the name cell is read-only here, so the value cells stay
                                // editable; header rows, by contrast, are read-only as a whole.
                                t.ReadOnly = true;
                                for (int i = 1; i <= axisnum; i++)
                                {
                                    foreach (DataRow dr1 in m_table.Rows)
                                    {
                                        string type1 = dr1["配置类型"].ToString();
                                        string title1 = dr1["配置名称"].ToString();
                                        GlobalVariables.g_LangManager.GetGridContext(title1, ref title1);
                                        string name1 = dr1["配置项"].ToString();
                                        GlobalVariables.g_LangManager.GetGridContext(name1, ref name1);
                                        string level1 = dr1["级别"].ToString();
                                        string value1 = dr1["配置值"].ToString();
                                        GlobalVariables.g_LangManager.GetGridContext(value1, ref value1);
                                        string list1 = dr1["控件类型"].ToString();
                                        string content1 = dr1["内容"].ToString();
                                        int list2 = int.Parse(list1);
                                        string axisnumStr1 = dr1["轴数"].ToString();
                                        int axisnum1 = int.Parse(axisnumStr1);
                                        if (type1 == "5")
                                        {
                                            if (title1 == title && name1 == name && level1 == "1" && axisnum1 == i)
                                            {
                                                switch (list2)
                                                {
                                                    case 0:
                                                        break;
                                                    case 1:
                                                        DataGridViewTextBoxCell tc = new DataGridViewTextBoxCell();
                                                        tc.Value = value1;
                                                        dgvr.Cells.Add(tc);
                                                        break;
                                                    case 2:
                                                        #region
                                                        DataGridViewComboBoxCell dgvcbc = new DataGridViewComboBoxCell();
                                                        string[] strTemp = content1.Split(';');
                                                        dgvcbc.Value = value1;
                                                        for (int j = 0; j < strTemp.Count(); j++)
                                                        {
                                                            GlobalVariables.g_LangManager.GetGridContext(strTemp[j], ref strTemp[j]);
                                                            dgvcbc.Items.Add(strTemp[j]);
                                                        }
                                                        dgvr.Cells.Add(dgvcbc);
                                                        #endregion
                                                        break;
                                                    case 3:
                                                        #region
                                                        DataGridViewCheckBoxCell dgvccb = new DataGridViewCheckBoxCell();
                                                        dgvccb.Value = true;
                                                        if (value1 == "0")
                                                            dgvccb.Value = false;
                                                        dgvr.Cells.Add(dgvccb);
                                                        #endregion
                                                        break;
                                                    case 4:
                                                        #region
                                                        DataGridViewButtonCell dgvbc = new DataGridViewButtonCell();
                                                        dgvr.Cells.Add(dgvbc);
                                                        #endregion
                                                        break;
                                                    default:
                                                        break;
                                                }
                                            }
                                        }
                                    }
                                }
                                dgv.Rows.Add(dgvr);
                            }
                        }
                    }
                }
            }

            // Type-4 pass, identical to the one above apart from the 配置类型 tested. It adds its rows
            // after all the type-5 rows.
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow dr in m_table.Rows)
                {
                    string type = dr["配置类型"].ToString();
                    string title = dr["配置名称"].ToString();
                    GlobalVariables.g_LangManager.GetGridContext(title, ref title);
                    string name = dr["配置项"].ToString();
                    GlobalVariables.g_LangManager.GetGridContext(name, ref name);
                    string level = dr["级别"].ToString();
                    string value = dr["配置值"].ToString();
                    string list = dr["控件类型"].ToString();
                    string axisnumStr = dr["轴数"].ToString();
                    if (type == "4")
                    {
                        if (level == "1")
                        {
                            if (axisnumStr == "0")
                            {
                                CollapseDataGridViewRow dgvr = new CollapseDataGridViewRow();
                                dgvr.DefaultCellStyle.BackColor = Color.LightGray;

                                dgvr.IsCollapse = true;
                                DataGridViewTextBoxCell t = new DataGridViewTextBoxCell();
                                t.Value = name;
                                Font newFontStyle = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);
                                t.Style.Font = newFontStyle;
                                dgvr.Cells.Add(t);
                                dgvr.ReadOnly = true;
                                foreach (DataRow dr1 in m_table.Rows)
                                {
                                    string type1 = dr1["配置类型"].ToString();
                                    string title1 = dr1["配置名称"].ToString();
                                    GlobalVariables.g_LangManager.GetGridContext(title1, ref title1);
                                    string name1 = dr1["配置项"].ToString();
                                    GlobalVariables.g_LangManager.GetGridContext(name1, ref name1);
                                    string level1 = dr1["级别"].ToString();
                                    string value1 = dr1["配置值"].ToString();
                                    string list1 = dr1["控件类型"].ToString();
                                    string axisnumStr1 = dr1["轴数"].ToString();
                                    int axisnum1 = int.Parse(axisnumStr1);

                                    if (type1 == "4")
                                    {
                                        if (title1 == title)
                                        {
                                            if (level1 == "2")
                                            {
                                                if (axisnumStr1 == "1")
                                                {
                                                    DataGridViewRow temp = new DataGridViewRow();
                                                    DataGridViewTextBoxCell t1 = new DataGridViewTextBoxCell();
                                                    t1.Value = name1;
                                                    temp.Cells.Add(t1);
                                                    t1.ReadOnly = true;
                                                    for (int i = 1; i <= axisnum; i++)
                                                    {
                                                        foreach (DataRow dr2 in m_table.Rows)
                                                        {
                                                            string type2 = dr2["配置类型"].ToString();
                                                            string title2 = dr2["配置名称"].ToString();
                                                            GlobalVariables.g_LangManager.GetGridContext(title2, ref title2);
                                                            string name2 = dr2["配置项"].ToString();
                                                            GlobalVariables.g_LangManager.GetGridContext(name2, ref name2);
                                                            string level2 = dr2["级别"].ToString();
                                                            string value2 = dr2["配置值"].ToString();
                                                            GlobalVariables.g_LangManager.GetGridContext(value2, ref value2);
                                                            string list2 = dr2["控件类型"].ToString();
                                                            string content2 = dr2["内容"].ToString();
                                                            int list3 = int.Parse(list2);
                                                            string axisnumStr2 = dr2["轴数"].ToString();
                                                            int axisnum2 = int.Parse(axisnumStr2);
                                                            if (type2 == "4")
                                                            {
                                                                if (title2 == title && name2 == name1 && level2 == "2" && axisnum2 == i)
                                                                {
                                                                    switch (list3)
                                                                    {
                                                                        case 0:
                                                                            break;
                                                                        case 1:
                                                                            DataGridViewTextBoxCell tc = new DataGridViewTextBoxCell();
                                                                            tc.Value = value2;
                                                                            temp.Cells.Add(tc);
                                                                            break;
                                                                        case 2:
                                                                            #region
                                                                            DataGridViewComboBoxCell dgvcbc = new DataGridViewComboBoxCell();
                                                                            string[] strTemp = content2.Split(';');
                                                                            dgvcbc.Value = value2;
                                                                            for (int j = 0; j < strTemp.Count(); j++)
                                                                            {
                                                                                GlobalVariables.g_LangManager.GetGridContext(strTemp[j], ref strTemp[j]);
                                                                                dgvcbc.Items.Add(strTemp[j]);
                                                                            }
                                                                            temp.Cells.Add(dgvcbc);
                                                                            #endregion
                                                                            break;
                                                                        case 3:
                                                                            #region
                                                                            DataGridViewCheckBoxCell dgvccb = new DataGridViewCheckBoxCell();
                                                                            dgvccb.Value = true;
                                                                            if (value2 == "0")
                                                                                dgvccb.Value = false;
                                                                            temp.Cells.Add(dgvccb);
                                                                            #endregion
                                                                            break;
                                                                        case 4:
                                                                            #region
                                                                            DataGridViewButtonCell dgvbc = new DataGridViewButtonCell();
                                                                            temp.Cells.Add(dgvbc);
                                                                            #endregion
                                                                            break;
                                                                        default:
                                                                            break;
                                                                    }
                                                                }
                                                            }
                                                        }
                                                    }
                                                    dgvr.Rows.Add(temp);
                                                }
                                            }
                                        }
                                    }
                                }
                                dgv.Rows.Add(dgvr);
                            }

                            if (axisnumStr == "1")
                            {
                                CollapseDataGridViewRow dgvr = new CollapseDataGridViewRow();
                                dgvr.IsCollapse = false;
                                DataGridViewTextBoxCell t = new DataGridViewTextBoxCell();
                                t.Value = name;
                                Font newFontStyle = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);
                                t.Style.Font = newFontStyle;
                                dgvr.Cells.Add(t);
                                t.ReadOnly = true;
                                for (int i = 1; i <= axisnum; i++)
                                {
                                    foreach (DataRow dr1 in m_table.Rows)
                                    {
                                        string type1 = dr1["配置类型"].ToString();
                                        string title1 = dr1["配置名称"].ToString();
                                        GlobalVariables.g_LangManager.GetGridContext(title1, ref title1);
                                        string name1 = dr1["配置项"].ToString();
                                        GlobalVariables.g_LangManager.GetGridContext(name1, ref name1);
                                        string level1 = dr1["级别"].ToString();
                                        string value1 = dr1["配置值"].ToString();
                                        GlobalVariables.g_LangManager.GetGridContext(value1, ref value1);
                                        string list1 = dr1["控件类型"].ToString();
                                        string content1 = dr1["内容"].ToString();
                                        int list2 = int.Parse(list1);
                                        string axisnumStr1 = dr1["轴数"].ToString();
                                        int axisnum1 = int.Parse(axisnumStr1);
                                        if (type1 == "4")
                                        {
                                            if (title1 == title && name1 == name && level1 == "1" && axisnum1 == i)
                                            {
                                                switch (list2)
                                                {
                                                    case 0:
                                                        break;
                                                    case 1:
                                                        DataGridViewTextBoxCell tc = new DataGridViewTextBoxCell();
                                                        tc.Value = value1;
                                                        dgvr.Cells.Add(tc);
                                                        break;
                                                    case 2:
                                                        #region
                                                        DataGridViewComboBoxCell dgvcbc = new DataGridViewComboBoxCell();
                                                        string[] strTemp = content1.Split(';');
                                                        dgvcbc.Value = value1;
                                                        for (int j = 0; j < strTemp.Count(); j++)
                                                        {
                                                            GlobalVariables.g_LangManager.GetGridContext(strTemp[j], ref strTemp[j]);
                                                            dgvcbc.Items.Add(strTemp[j]);
                                                        }
                                                        dgvr.Cells.Add(dgvcbc);
                                                        #endregion
                                                        break;
                                                    case 3:
                                                        #region
                                                        DataGridViewCheckBoxCell dgvccb = new DataGridViewCheckBoxCell();
                                                        dgvccb.Value = true;
                                                        if (value1 == "0")
                                                            dgvccb.Value = false;
                                                        dgvr.Cells.Add(dgvccb);
                                                        #endregion
                                                        break;
                                                    case 4:
                                                        #region
                                                        DataGridViewButtonCell dgvbc = new DataGridViewButtonCell();
                                                        dgvr.Cells.Add(dgvbc);
                                                        #endregion
                                                        break;
                                                    default:
                                                        break;
                                                }
                                            }
                                        }
                                    }
                                }
                                dgv.Rows.Add(dgvr);
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Validates and stores one edited cell. Text cells must parse as a double. Any exception,
        /// whether a failed parse or a null value whose ToString throws, lands in the catch, which
        /// sets the cell to 0, cancels the edit and shows a translated prompt. Setting the cell to
        /// 0 raises this event again, and that second pass stores "0" through writeTable.
        /// </summary>
        private void sinCompareDgv_CellValueChanged(object sender, DataGridViewCellEventArgs e)
        {
            try
            {
                string nValue = sinCompareDgv.Rows[e.RowIndex].Cells[e.ColumnIndex].Value.ToString();
                // Column 0 holds the item name, which writeTable matches against 配置项; the column
                // index is passed as the 1-based axis.
                string strTitle = sinCompareDgv.Rows[e.RowIndex].Cells[0].Value.ToString();

                Type datatype = sinCompareDgv.Rows[e.RowIndex].Cells[e.ColumnIndex].GetType();
                if (datatype == typeof(DataGridViewTextBoxCell))
                {
                    // The result is discarded; the call only serves to throw for non-numeric text.
                    Convert.ToDouble(nValue);
                }

                writeTable(e.ColumnIndex, strTitle, nValue);
            }
            catch
            {
                sinCompareDgv.Rows[e.RowIndex].Cells[e.ColumnIndex].Value = 0;
                sinCompareDgv.CancelEdit();
                string str = "数据输入错误";
                string str2 = "提示";
                GlobalVariables.g_LangManager.GetPromptContext(str, ref str);
                GlobalVariables.g_LangManager.GetPromptContext(str2, ref str2);
                MessageBox.Show(str, str2);
            }
        }

        /// <summary>
        /// Stores a grid edit into 配置值 of every row of type "4" or "5" whose 轴数 equals index and
        /// whose 配置项 equals title. Several rows can match; if none does, the table is unchanged.
        /// Check-box strings become "0"/"1", then GetGridStrName maps the shown text back to the
        /// stored form. For example, an unchecked box in column 2 stores "0" in the matching rows
        /// with 轴数 2.
        /// </summary>
        private void writeTable(int index, string title, string value)
        {
            string str = "";
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow dr in m_table.Rows)
                {
                    string type = dr["配置类型"].ToString();
                    string title1 = dr["配置名称"].ToString();
                    string name1 = dr["配置项"].ToString();
                    string value1 = dr["配置值"].ToString();
                    string content1 = dr["内容"].ToString();
                    string axisnum1 = dr["轴数"].ToString();
                    // Throws FormatException for a non-integer 轴数, which the caller's catch turns
                    // into the input-error prompt.
                    int axisnum2 = int.Parse(axisnum1);
                    if (type == "4" || type == "5")
                    {
                        if (axisnum2 == index && title == name1)
                        {
                            if (value == "False")
                                value = "0";
                            if (value == "True")
                                value = "1";
                            str = value;
                            GlobalVariables.g_LangManager.GetGridStrName(str, ref str);
                            value = str;
                            dr["配置值"] = value;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Runs every 10 ms on the UI thread. It lights outputStatus from one output bit and
        /// mirrors position and compare counters into the text boxes. It then sets the axis lamp
        /// from check_done and repaints the strip, so its red marker follows curposText.
        /// </summary>
        private void workTimer_Tick(object sender, EventArgs e)
        {
            if (m_cardNo == -1)
                return;
            // The port argument differs by card family: the m_LTDMC group reads port 0 and tests
            // bit outputNum of it, while m_2410C and m_5480 receive outputNum as the port
            // argument.
            ushort cardNo = (ushort)m_cardNo;
            long value = 0;
            ushort outputNum = (ushort)ActParaCom.SelectedIndex;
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
                value = CardFunction.m_LTDMC.read_outport(cardNo, (ushort)0);
            }
            if (m_cardType == "DMC2410C")
            {
                value = CardFunction.m_2410C.read_outport(cardNo, outputNum);
            }
            if (m_cardType == "DMC5480")
            {
                value = CardFunction.m_5480.read_outport(cardNo, outputNum);
            }
            // Bit test: with outputNum 3 and value 8 (binary 1000) the result is nonzero and
            // led_down is shown; a clear bit shows led_up. A card type matching no branch leaves
            // value at 0, so led_up is shown.
            if ((value & (1L << outputNum)) == 0)
            {
                outputStatus.BackgroundImage = (System.Drawing.Image)(FenroFen.Properties.Resources.led_up);
            }
            else
            {
                outputStatus.BackgroundImage = (System.Drawing.Image)(FenroFen.Properties.Resources.led_down);
            }

            int axis = axisNumCombo.SelectedIndex;
            long position = 0;
            Int32 cmp_position = 0;
            Int32 run_point = 0;
            Int32 remain_point = 0;
            long oldPos = 0;
            Int32 oldComPos = 0;
            int done = 0;
            // The text boxes double as the last-seen state, so they must hold integers; Convert
            // throws if anything else is typed into them.
            oldPos = Convert.ToInt64(curposText.Text);
            oldComPos = Convert.ToInt32(composText.Text);
            ushort ax = Convert.ToUInt16(axis);
            // Position, done and the three compare counters are read only for the m_LTDMC group
            // and m_2410C; for m_5480 they stay 0.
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
                position = CardFunction.m_LTDMC.get_position(cardNo, ax);
                done = CardFunction.m_LTDMC.check_done(cardNo, ax);
                CardFunction.m_LTDMC.compare_get_current_point(cardNo, ax, ref cmp_position, 0);
                CardFunction.m_LTDMC.compare_get_points_runned(cardNo, ax, ref run_point, 0);
                CardFunction.m_LTDMC.compare_get_points_remained(cardNo, ax, ref remain_point, 0);
            }
            if (m_cardType == "DMC2410C")
            {
                position = CardFunction.m_2410C.get_position(cardNo, ax);
                done = CardFunction.m_2410C.check_done(cardNo, ax);
                CardFunction.m_2410C.compare_get_current_point(cardNo, ax, ref cmp_position, 0);
                CardFunction.m_2410C.compare_get_points_runned(cardNo, ax, ref run_point, 0);
                CardFunction.m_2410C.compare_get_points_remained(cardNo, ax, ref remain_point, 0);
            }
            int flag = 0;
            // The text boxes are rewritten only when the position or the current compare point has
            // changed; the run and remaining counts are refreshed only along with them.
            if (position != oldPos || cmp_position != oldComPos || cmp_position != oldComPos)
                flag = 1;
            if (flag == 1)
            {
                curposText.Text = position.ToString();
                composText.Text = cmp_position.ToString();
                runnedPointTextBox.Text = run_point.ToString();
                remainPointTextBox.Text = remain_point.ToString();
                flag = 0;
            }

            // testMoving waits while check_done returns 0. Here 0 shows led_up and any nonzero
            // value shows led_down.
            if (done == 0)
                xStatusPic.BackgroundImage = (System.Drawing.Image)(FenroFen.Properties.Resources.led_up);
            else
                xStatusPic.BackgroundImage = (System.Drawing.Image)(FenroFen.Properties.Resources.led_down);

            // Triggers scopeComPic_Paint, which redraws the grid, the points and the red position
            // marker.
            scopeComPic.Invalidate();
        }

        /// <summary>
        /// Pushes comparator settings to the card. The first loop reads 运动轴选择 per 1-based axis from
        /// type-5 rows. The second reads 位置比较使能 and 比较源选择 from type-4 rows titled 比较参数设置, comparing
        /// the stored, untranslated values as writeTable stores them. The m_2410C branch configures
        /// only the axis picked in axisNumCombo, with enable fixed at 1. The m_LTDMC group
        /// configures every selected axis with its own enable flag and source.
        /// </summary>
        private void comConfigBtn_Click(object sender, EventArgs e)
        {
            if (m_cardNo == -1)
                return;
            ushort cardNo = (ushort)m_cardNo;

            ushort[] comVals = new ushort[m_totalAxisNum];
            ushort[] comSels = new ushort[m_totalAxisNum];
            int[] axisArray = new int[m_totalAxisNum];
            int index = 0;
            // Table axis n fills slot n-1, so 轴数 1 is card axis 0. A value other than "1" or "0"
            // leaves the slot at 0, which means not selected.
            for (index = 1; index <= m_totalAxisNum; index++)
            {
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow dr in m_table.Rows)
                    {
                        string type = dr["配置类型"].ToString();
                        string name = dr["配置项"].ToString();
                        string axisnumStr = dr["轴数"].ToString();
                        string value = dr["配置值"].ToString();
                        int axisnum = int.Parse(axisnumStr);
                        if (type == "5")
                        {
                            if (name == "运动轴选择" && axisnum == index)
                            {
                                if (value == "1")
                                {
                                    axisArray[index - 1] = 1;
                                }
                                if (value == "0")
                                {
                                    axisArray[index - 1] = 0;
                                }
                            }
                        }
                    }
                }
            }

            index = 1;
            for (index = 1; index <= m_totalAxisNum; index++)
            {
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow dr in m_table.Rows)
                    {
                        string type = dr["配置类型"].ToString();
                        string title = dr["配置名称"].ToString();
                        string name = dr["配置项"].ToString();
                        string value = dr["配置值"].ToString();
                        string list = dr["内容"].ToString();
                        string axisnumStr = dr["轴数"].ToString();
                        int axisnum = int.Parse(axisnumStr);
                        // Only rows titled 比较参数设置 count here, so items with the same names under
                        // other titles are ignored.
                        if (type == "4" && title == "比较参数设置")
                        {
                            if (name == "位置比较使能" && axisnum == index)
                            {
                                if (value == "1")
                                {
                                    comVals[index - 1] = 1;
                                }
                                if (value == "0")
                                {
                                    comVals[index - 1] = 0;
                                }
                            }
                            if (name == "比较源选择" && axisnum == index)
                            {
                                // "指令位置" selects source 0 and "反馈位置" source 1; any other text
                                // leaves 0.
                                if (value == "指令位置")
                                {
                                    comSels[index - 1] = 0;
                                }
                                if (value == "反馈位置")
                                {
                                    comSels[index - 1] = 1;
                                }
                            }
                        }
                    }
                }
            }
            int axis = axisNumCombo.SelectedIndex;
            if (m_cardType == "DMC2410C")
            {
                // comSels is indexed by the combo's axis, which runs 0..m_totalAxisNum-1 and so
                // stays inside the array.
                CardFunction.m_2410C.compare_set_config(cardNo, (ushort)axis, 1, comSels[axis], 0);
            }
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                ushort axis1;
                // Axes not selected by 运动轴选择 receive no configuration call.
                if (axisArray[i] == 1)
                {
                    axis1 = (ushort)i;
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
                        CardFunction.m_LTDMC.compare_set_config(cardNo, axis1, comVals[i], comSels[i], 0);
                    }
                }
            }
        }

       

        /// <summary>
        /// Adds one compare point per selected axis, built from the table values 比较位置, 比较方向, Action
        /// and ActPara under 比较参数设置. Any value that fails to convert shows the item name with a
        /// translated prompt and returns before anything is sent. The card call exists only for the
        /// m_LTDMC group, and InitializeComponent hides this button.
        /// </summary>
        private void comAddPointBtn_Click(object sender, EventArgs e)
        {
            if (m_cardNo == -1)
                return;
            ushort cardNo = (ushort)m_cardNo;

            long[] posArray = new long[m_totalAxisNum];
            ushort[] dirArray = new ushort[m_totalAxisNum];
            ushort[] actionArray = new ushort[m_totalAxisNum];
            ushort[] actionParArray = new ushort[m_totalAxisNum];
            int[] axisArray = new int[m_totalAxisNum];
            int index = 0;
            for (index = 1; index <= m_totalAxisNum; index++)
            {
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow dr in m_table.Rows)
                    {
                        string type = dr["配置类型"].ToString();
                        string name = dr["配置项"].ToString();
                        string axisnumStr = dr["轴数"].ToString();
                        string value = dr["配置值"].ToString();
                        int axisnum = int.Parse(axisnumStr);
                        if (type == "5")
                        {
                            if (name == "运动轴选择" && axisnum == index)
                            {
                                if (value == "1")
                                {
                                    axisArray[index - 1] = 1;
                                }
                                if (value == "0")
                                {
                                    axisArray[index - 1] = 0;
                                }
                            }
                        }
                    }
                }
            }

            index = 1;
            for (index = 1; index <= m_totalAxisNum; index++)
            {
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow dr in m_table.Rows)
                    {
                        string type = dr["配置类型"].ToString();
                        string title = dr["配置名称"].ToString();
                        string name = dr["配置项"].ToString();
                        string value = dr["配置值"].ToString();
                        string list = dr["内容"].ToString();
                        string axisnumStr = dr["轴数"].ToString();
                        int axisnum = int.Parse(axisnumStr);
                        if (type == "4" && title == "比较参数设置")
                        {
                            if (name == "比较位置" && axisnum == index)
                            {
                                try
                                {
                                    // Converted as Int32 although stored in a long array, so
                                    // positions outside the Int32 range fail here; the later cast
                                    // back to int loses nothing.
                                    posArray[index - 1] = Convert.ToInt32(value);
                                }
                                catch
                                {
                                    string strs = "参数输入错误";
                                    string strtitle = "提示";
                                    GlobalVariables.g_LangManager.GetPromptContext(strs, ref strs);
                                    GlobalVariables.g_LangManager.GetPromptContext(strtitle, ref strtitle);
                                    MessageBox.Show(name + strs, strtitle);
                                    return;
                                }
                            }
                            if (name == "比较方向" && axisnum == index)
                            {
                                // "大于等于" maps to direction 1 and "小于等于" to 0; any other text
                                // leaves 0.
                                if (value == "大于等于")
                                {
                                    dirArray[index - 1] = 1;
                                }
                                if (value == "小于等于")
                                {
                                    dirArray[index - 1] = 0;
                                }
                            }
                            if (name == "Action" && axisnum == index)
                            {
                                try
                                {
                                    actionArray[index - 1] = Convert.ToUInt16(value);
                                }
                                catch
                                {
                                    string strs = "参数输入错误";
                                    string strtitle = "提示";
                                    GlobalVariables.g_LangManager.GetPromptContext(strs, ref strs);
                                    GlobalVariables.g_LangManager.GetPromptContext(strtitle, ref strtitle);
                                    MessageBox.Show(name + strs, strtitle);
                                    return;
                                }
                            }
                            if (name == "ActPara" && axisnum == index)
                            {
                                try
                                {
                                    actionParArray[index - 1] = Convert.ToUInt16(value);
                                }
                                catch
                                {
                                    string strs = "参数输入错误";
                                    string strtitle = "提示";
                                    GlobalVariables.g_LangManager.GetPromptContext(strs, ref strs);
                                    GlobalVariables.g_LangManager.GetPromptContext(strtitle, ref strtitle);
                                    MessageBox.Show(name + strs, strtitle);
                                    return;
                                }
                            }
                        }
                    }
                }
            }

            // Slot i holds table axis i + 1 and is sent as card axis i.
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                ushort axis1;
                int pos;
                if (axisArray[i] == 1)
                {
                    axis1 = (ushort)i;
                    pos = (int)posArray[i];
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
                        CardFunction.m_LTDMC.compare_add_point(cardNo, axis1, pos, dirArray[i], actionArray[i], actionParArray[i], 0);
                    }
                }
            }
        }

        /// <summary>
        /// Clears the drawn points and repaints before the card check, so the strip empties even
        /// with no card. It then clears the card's compare points for each axis selected by 运动轴选择,
        /// for the m_LTDMC group and m_2410C.
        /// </summary>
        private void comClearPointBtn_Click(object sender, EventArgs e)
        {
            // Locked because testMoving copies this list under the same lock from its worker
            // thread.
            lock (m_comPtList) m_comPtList.Clear();

            scopeComPic.Invalidate();
            if (m_cardNo == -1)
                return;
            ushort cardNo = (ushort)m_cardNo;

            int[] axisArray = new int[m_totalAxisNum];
            int index = 0;
            for (index = 1; index <= m_totalAxisNum; index++)
            {
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow dr in m_table.Rows)
                    {
                        string type = dr["配置类型"].ToString();
                        string name = dr["配置项"].ToString();
                        string axisnumStr = dr["轴数"].ToString();
                        string value = dr["配置值"].ToString();
                        int axisnum = int.Parse(axisnumStr);
                        if (type == "5")
                        {
                            if (name == "运动轴选择" && axisnum == index)
                            {
                                if (value == "1")
                                {
                                    axisArray[index - 1] = 1;
                                }
                                if (value == "0")
                                {
                                    axisArray[index - 1] = 0;
                                }
                            }
                        }
                    }
                }
            }
            // Uses the same axis selection as comConfigBtn_Click, read again from the table at
            // click time.
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                ushort axis1;
                if (axisArray[i] == 1)
                {
                    axis1 = (ushort)i;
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
                        CardFunction.m_LTDMC.compare_clear_points(cardNo, axis1, 0);
                    }
                    if (m_cardType == "DMC2410C")
                    {
                        CardFunction.m_2410C.compare_clear_points(cardNo, axis1, 0);
                    }
                }
            }
            // Reached only when a card is set, after the card calls.
            m_comedPtList.Clear();
        }

        /// <summary>
        /// Starts testMoving on a new highest-priority thread unless m_bComMove shows a run already
        /// active. The flag is set before the thread starts, so a second click cannot launch a
        /// second worker.
        /// </summary>
        private void comStartBtn_Click(object sender, EventArgs e)
        {
            if (!m_bComMove)
            {
                m_bComMove = true;
                myThread = new Thread(new System.Threading.ThreadStart(testMoving));
                myThread.Priority = ThreadPriority.Highest;
                myThread.Start();
            }
        }

        /// <summary>
        /// Stops each axis selected by 运动轴选择, then aborts the worker if one was created. stopRadio1
        /// checked gives stop mode 1, otherwise 0, and stopRadio2 is checked by default. Each
        /// axis's deceleration comes from 减速度 or 减速时间(s) under 单轴运动参数设置, and the last matching row
        /// wins.
        /// </summary>
        private void comStopBtn_Click(object sender, EventArgs e)
        {
            // Cleared first, so the start button can launch a new run once this handler returns.
            m_bComMove = false;
            // Fixed at 32 slots, so m_totalAxisNum must not exceed 32 here.
            int[] axisSelected = new int[32];
            int index = 0;
            int stopMode = 0;
            if (stopRadio1.Checked == true)
            {
                stopMode = 1;
            }
            else
            {
                stopMode = 0;
            }
            double[] dec = new double[32];
            index = 1;
            for (index = 1; index <= m_totalAxisNum; index++)
            {
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow dr in m_table.Rows)
                    {
                        string type = dr["配置类型"].ToString();
                        string title = dr["配置名称"].ToString();
                        string name = dr["配置项"].ToString();
                        string axisnumStr = dr["轴数"].ToString();
                        string value = dr["配置值"].ToString();
                        int axisnum = int.Parse(axisnumStr);
                        if (type == "5")
                        {
                            if (name == "运动轴选择" && axisnum == index)
                            {
                                if (value == "1")
                                {
                                    axisSelected[index - 1] = 1;
                                }
                                if (value == "0")
                                {
                                    axisSelected[index - 1] = 0;
                                }
                            }
                            if ((title == "单轴运动参数设置") && (name == "减速度" || name == "减速时间(s)") && axisnum == index)
                            {
                                // double.Parse runs before the card check, so a non-numeric value
                                // throws even when no card is set.
                                dec[index - 1] = double.Parse(value);
                            }
                        }
                    }
                }
            }
            if (m_cardNo == -1)
                return;
            ushort cardNo = (ushort)m_cardNo;
            for (int axis = 0; axis < m_totalAxisNum; axis++)
            {
                if (axisSelected[axis] == 1)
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
                        // The m_LTDMC call passes 0 where the other families receive the table's
                        // deceleration.
                        CardFunction.m_LTDMC.stop(cardNo, (ushort)axis, (ushort)stopMode, 0);
                    }
                    if (m_cardType == "DMC2410C")
                    {
                        CardFunction.m_2410C.stop(cardNo, (ushort)axis, (ushort)stopMode, dec[axis]);
                    }
                    if (m_cardType == "DMC5480")
                    {
                        CardFunction.m_5480.stop(cardNo, (ushort)axis, (ushort)stopMode, dec[axis]);
                    }
                    if (m_cardType == "DMC1C80")
                    {
                        CardFunction.m_1C80.stop(cardNo, (ushort)axis, (ushort)stopMode, dec[axis]);
                    }
                }
            }
            if (myThread != null)
                myThread.Abort();
        }

        /// <summary>
        /// Zeroes a counter on every axis 0..m_totalAxisNum-1, not only the selected ones. With
        /// commandRadio1 checked (the default), isCommand stays false and set_position is called.
        /// With commandRadio2 checked, set_encoder is called instead. The m_LTDMC group, m_5480 and
        /// m_2410C are handled.
        /// </summary>
        private void comClearBtn_Click(object sender, EventArgs e)
        {
            int index = 0;
            bool isCommand = false;
            if (commandRadio1.Checked == false)
            {
                isCommand = true;
            }
            if (m_cardNo == -1)
            {
                return;
            }
            ushort cardNo = (ushort)m_cardNo;
            // index is the 0-based card axis number.
            for (index = 0; index < m_totalAxisNum; index++)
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
                    if (isCommand == true)
                    {
                        CardFunction.m_LTDMC.set_encoder(cardNo, (ushort)index, 0);
                    }
                    else
                    {
                        CardFunction.m_LTDMC.set_position(cardNo, (ushort)index, 0);
                    }
                }
                if (m_cardType == "DMC5480")
                {
                    if (isCommand == true)
                    {
                        CardFunction.m_5480.set_encoder(cardNo, (ushort)index, 0);
                    }
                    else
                    {
                        CardFunction.m_5480.set_position(cardNo, (ushort)index, 0);
                    }
                }
                if (m_cardType == "DMC2410C")
                {
                    if (isCommand == true)
                    {
                        CardFunction.m_2410C.set_encoder(cardNo, (ushort)index, 0);
                    }
                    else
                    {
                        CardFunction.m_2410C.set_position(cardNo, (ushort)index, 0);
                    }
                }
            }
        }

        /// <summary>
        /// Draws into an off-screen bitmap and copies it with a single DrawImage call. The drawing
        /// order is grid and axis line, then compare points, then the red position marker on top.
        /// getScale runs first so all three share the same mapping. A non-positive scale, such as a
        /// zero m_xMinus + m_xPlus, skips drawing and leaves the black background.
        /// </summary>
        private void scopeComPic_Paint(object sender, PaintEventArgs e)
        {
            // Sized from the values cached in Load, not from the current picture-box size.
            Bitmap bm = new Bitmap(m_nPageWidth, m_nPageHeight);
            Graphics tempGraphic = Graphics.FromImage(bm);
            getScale();
            if (m_xScale <= 0)
            {
                tempGraphic.Dispose();
                bm.Dispose();
                return;
            }
            drawEdgePic(tempGraphic);
            drawComLines(tempGraphic);
            drawCurrentPoint(tempGraphic);
            Graphics g = e.Graphics;
            g.DrawImage(bm, 0, 0);
            tempGraphic.Dispose();
            bm.Dispose();
        }

        /// <summary>
        /// Maps each point from pulses to pixels as x = (p - m_posPageLeft) / m_xScale and places
        /// it on row m_midYPos. With the 2000/2000 defaults on 772 pixels the scale is about 5.18,
        /// so p = 0 maps to 2000 / 5.18 ≈ 386, the strip's middle. Each point gets a circle, a
        /// short line to its right edge and its pulse value as a label.
        /// </summary>
        private void drawComLines(Graphics graphic)
        {
            Pen legthdashPen = new Pen(Color.LimeGreen, 1);
            Pen legthlinePen = new Pen(Color.Yellow, 2);
            SolidBrush legthdashBrush = new SolidBrush(Color.Yellow);
            string strTemp = "0";
            Font font = new Font("宋体", 9);

            // Runs on the UI thread, the same thread that adds and clears points, so the list
            // cannot change during this loop.
            for (int i = 0; i < m_comPtList.Count; i++)
            {

                double xTemp = (m_comPtList[i] - m_posPageLeft) / m_xScale;
                double yTemp = m_midYPos * 1.0;
                Point p1 = default(Point), p2 = default(Point);
                p1.X = (int)(m_duPageLeft + xTemp);
                p1.Y = (int)(m_duPageBottom - yTemp);
                Rectangle rect = default(Rectangle);
                Point p3 = default(Point);
                // The circle sizes match pointIn's hit tolerance: a radius of 5 pixels for the
                // first point and 3 for the rest.
                if (i == 0)
                {
                    rect.X = p1.X - 5;
                    rect.Y = p1.Y - 5;
                    rect.Width = 10;
                    rect.Height = 10;

                    p3.X = p1.X + 5;
                    p3.Y = p1.Y;
                }
                else
                {
                    rect.X = p1.X - 3;
                    rect.Y = p1.Y - 3;
                    rect.Width = 6;
                    rect.Height = 6;

                    p3.X = p1.X + 3;
                    p3.Y = p1.Y;
                }
                if (i > 0)
                {
                    double xTemp1 = (m_comPtList[i - 1] - m_posPageLeft) / m_xScale;
                    double yTemp1 = m_midYPos * 1.0;
                    p2.X = (int)(m_duPageLeft + xTemp1);
                    p2.Y = (int)(m_duPageBottom - yTemp1);
                }

                graphic.DrawEllipse(legthdashPen, rect);
                graphic.DrawLine(legthdashPen, p1, p3);

                strTemp = m_comPtList[i].ToString();
                graphic.DrawString(strTemp, font, legthdashBrush, p1.X, p1.Y);

            }
            legthdashPen.Dispose();
            legthlinePen.Dispose();
            legthdashBrush.Dispose();
            font.Dispose();
        }

        /// <summary>
        /// Parses curposText, the last position the timer wrote, and maps it with the same formula
        /// as drawComLines. A position outside -m_xMinus..m_xPlus falls outside the bitmap and is
        /// not visible. int.Parse throws if the text is not an integer in the Int32 range.
        /// </summary>
        private void drawCurrentPoint(Graphics graphic)
        {
            Pen dashPen = new Pen(Color.Red, 1);
            Point p1 = default(Point), p3 = default(Point);

            int currentPos = int.Parse(curposText.Text);
            double xTemp = (currentPos - m_posPageLeft) / m_xScale;
            double yTemp = m_midYPos * 1.0;
            p1.X = (int)(m_duPageLeft + xTemp);
            p1.Y = (int)(m_duPageBottom - yTemp);
            Rectangle rect = default(Rectangle);
            rect.X = p1.X - 5;
            rect.Y = p1.Y - 5;
            rect.Width = 10;
            rect.Height = 10;

            p3.X = p1.X + 5;
            p3.Y = p1.Y;

            graphic.DrawEllipse(dashPen, rect);
            graphic.DrawLine(dashPen, p1, p3);
            dashPen.Dispose();
        }

        /// <summary>
        /// Pulses per pixel are the full range over the width, e.g. (2000 + 2000) / 772 ≈ 5.18. The
        /// left and right edge values follow from the same two fields.
        /// </summary>
        private void getScale()
        {
            m_xScale = (m_xMinus + m_xPlus) / m_duPageWidth;

            m_posPageLeft = -m_xMinus;
            m_posPageRight = m_xPlus;
        }

        private void drawEdgePic(Graphics graphic)
        {
            double xOffset = m_duPageWidth / 10;
            Pen whitePen = new Pen(Color.White, 1);
            Pen redPen = new Pen(Color.Red, 1);
            string strTemp = "0";
            Font font = new Font("宋体", 9);
            SolidBrush myBrush = new SolidBrush(Color.Yellow);
            graphic.DrawLine(redPen, new Point(0, m_midYPos), new Point(m_nPageWidth, m_midYPos));

            for (int i = 1; i < 10; i++)
            {

                // Truncated to whole pixels, so the line sits at the floor of i tenths of the
                // width.
                int posXTemp = (int)((xOffset) * i);

                // Pulse offset from the left edge; its fractional part decides the rounding below.
                double remainderTemp = posXTemp * m_xScale;
                double remainSpace = remainderTemp - (int)remainderTemp;
                int remainderInt = (int)remainderTemp;
                if (remainderTemp >= 0)
                {
                    if (Math.Abs(remainSpace) >= 0.5f)
                    {
                        remainderInt += 1;
                    }
                }
                else
                {
                    if (Math.Abs(remainSpace) >= 0.5f)
                    {
                        remainderInt -= 1;
                    }
                }


                // The label is the left-edge value plus the rounded offset, so the labels increase
                // from left to right.
                strTemp = (m_posPageLeft + remainderInt).ToString();
                graphic.DrawLine(whitePen, new Point(posXTemp, 0), new Point(posXTemp, m_nPageHeight));
                graphic.DrawString(strTemp, font, myBrush, posXTemp + 5, m_nPageHeight - 20);
            }
            whitePen.Dispose();
            redPen.Dispose();
            font.Dispose();
            myBrush.Dispose();
        }

        /// <summary>
        /// Opens the lineWidth dialog seeded with the current range and copies both values back
        /// only on OK. The strip is repainted either way, which also recomputes the scale.
        /// </summary>
        private void picParamBtn_Click(object sender, EventArgs e)
        {
            lineWidth lineWidthDialog = new lineWidth();
            lineWidthDialog.m_Plus = m_xPlus;
            lineWidthDialog.m_Minus = m_xMinus;
            if (lineWidthDialog.ShowDialog() == DialogResult.OK)
            {
                m_xPlus = lineWidthDialog.m_Plus;
                m_xMinus = lineWidthDialog.m_Minus;
            }
            scopeComPic.Invalidate();
        }

        /// <summary>
        /// Left clicks within 5 pixels of row m_midYPos are converted to pulses as m_posPageLeft +
        /// x × m_xScale, truncated toward zero. For example, x = 386 at scale 5.18 gives about
        /// -2000 + 2000 = 0. If pointIn finds an existing point nearby, that point is shown and
        /// nothing is added.
        /// </summary>
        private void scopeComPic_MouseDown(object sender, MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Left)
            {
                Point p1 = new Point(e.X, e.Y);
                Point p2 = default(Point);
                if (e.Y < m_midYPos - 5 || e.Y > m_midYPos + 5)
                {
                    return;
                }

                double xTemp = (e.X - m_duPageLeft) * m_xScale;

                p2.X = (int)(m_posPageLeft + xTemp);
                // pointIn also writes a matched point to selectXposTextBox, so the box shows
                // either the new point or the one that was hit.
                bool flag = pointIn(p2.X);
                if (flag == false)
                {
                    selectXposTextBox.Text = p2.X.ToString();
                    lock (m_comPtList) m_comPtList.Add(p2.X);
                }
                // Set even when the click hit an existing point.
                m_bMove = true;
                scopeComPic.Invalidate();
            }
        }

        /// <summary>
        /// Hit test in pulses: the first point matches within 5 × m_xScale on either side, and
        /// later points within 3 × m_xScale, matching their drawn radii. At scale 5.18, for
        /// example, the first point catches clicks within about 25.9 pulses. The bounds are
        /// exclusive, and the first match in list order wins and is written to selectXposTextBox.
        /// </summary>
        private bool pointIn(int dx)
        {
            for (int i = 0; i < m_comPtList.Count; i++)
            {
                if (i == 0)
                {
                    if ((m_comPtList[i] - 5 * m_xScale) < dx && (m_comPtList[i] + 5 * m_xScale) > dx)
                    {
                        selectXposTextBox.Text = m_comPtList[i].ToString();
                        return true;
                    }
                }
                else
                {
                    if ((m_comPtList[i] - 3 * m_xScale) < dx && (m_comPtList[i] + 3 * m_xScale) > dx)
                    {
                        selectXposTextBox.Text = m_comPtList[i].ToString();
                        return true;
                    }
                }
            }
            return false;
        }

        /// <summary>
        /// Runs on the worker thread started by comStartBtn_Click. Speed, acceleration and
        /// deceleration default to 1000 and are overridden by type-5 rows under 单轴运动参数设置 for axis
        /// curAxis + 1. It walks a copy of the clicked points. At the first point it moves there,
        /// waits, and loads every point into the comparator. For each point, while m_bMove holds,
        /// it waits for the axis to stop and then issues pmove to that point.
        /// </summary>
        public void testMoving()
        {
            // Runs before the card check, so the list is emptied even with no card. The early
            // return there leaves m_bComMove true, and the start button stays inert until the stop
            // button clears it.
            m_comedPtList.Clear();
            if (m_cardNo == -1)
                return;
            ushort cardNo = (ushort)m_cardNo;
            int curAxis = axisNumCombo.SelectedIndex;
            ushort axis;
            int index;
            // Table rows use 1-based 轴数, so the combo's 0-based axis is shifted by one for the
            // lookup.
            index = curAxis + 1;
            double speed = 1e3, acc = 1e3, dec = 1e3, sPara = 0;
            ushort dir = 0;
            // posRadio1 checked gives 0 as pmove's last argument; otherwise it is 1.
            if (posRadio1.Checked != true)
                dir = 1;
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow dr in m_table.Rows)
                {
                    string type = dr["配置类型"].ToString();
                    string title = dr["配置名称"].ToString();
                    string name = dr["配置项"].ToString();
                    string value = dr["配置值"].ToString();
                    string list = dr["内容"].ToString();
                    string axisnumStr = dr["轴数"].ToString();
                    int axisnum = int.Parse(axisnumStr);
                    if (type == "5")
                    {
                        if ((title == "单轴运动参数设置") && (name == "最大速度(p/s)") && axisnum == index)
                        {
                            speed = double.Parse(value);
                        }
                        if ((title == "单轴运动参数设置") && (name == "加速度" || name == "加速时间(s)"))
                        {
                            if (axisnum == index)
                            {
                                acc = double.Parse(value);
                            }
                        }
                        if ((title == "单轴运动参数设置") && (name == "减速度" || name == "减速时间(s)"))
                        {
                            if (axisnum == index)
                            {
                                dec = double.Parse(value);
                            }
                        }
                    }
                }
            }

            ushort dir_comp;
            int ret = 0;
            int loopCounter = 0;
            int curPos = 0;
            int done = 0;
            axis = (ushort)curAxis;
            List<int> ptList;
            // Copied under the lock, so points clicked during the run neither change this run nor
            // disturb the enumeration.
            lock (m_comPtList)
            {
                ptList = new List<int>(m_comPtList);
            }
            foreach (Int32 tempPos in ptList)
            {
                // Checked before each point; m_bMove stays false until the strip has been clicked.
                if (!m_bMove)
                {
                    break;
                }
                if (loopCounter == 0)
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
                        CardFunction.m_LTDMC.set_profile(cardNo, axis, 0, speed, acc, dec, 0);
                        CardFunction.m_LTDMC.set_s_profile(cardNo, axis, 0, sPara);                      //sTime = 0.0 表示默认使用T型加减速,sTime≠0 则使用S型变加速运动,必须满足sTime<min(Tacc,Tdec)
                        CardFunction.m_LTDMC.pmove(cardNo, axis, tempPos, dir);
                        done = CardFunction.m_LTDMC.check_done(cardNo, axis);
                        // Polls every millisecond until check_done reports nonzero, so the
                        // comparator points are loaded only after the first move has ended.
                        while (done == 0)
                        {
                            Thread.Sleep(1);
                            done = CardFunction.m_LTDMC.check_done(cardNo, axis);
                        }
                    }
                    if (m_cardType == "DMC5480")
                    {
                        CardFunction.m_5480.set_profile(cardNo, axis, 0, speed, acc, dec, 0);
                        CardFunction.m_5480.set_s_profile(cardNo, axis, 0, sPara);
                        CardFunction.m_5480.pmove(cardNo, axis, tempPos, dir);
                        done = CardFunction.m_5480.check_done(cardNo, axis);
                        while (done == 0)
                        {
                            Thread.Sleep(1);
                            done = CardFunction.m_5480.check_done(cardNo, axis);
                        }
                    }
                    if (m_cardType == "DMC2410C")
                    {
                        CardFunction.m_2410C.set_profile(cardNo, axis, 0, speed, acc, dec, 0);
                        // This branch sets no S-profile and sleeps 1 ms before its first
                        // check_done.
                        CardFunction.m_2410C.pmove(cardNo, axis, tempPos, dir);
                        Thread.Sleep(1);
                        done = CardFunction.m_2410C.check_done(cardNo, axis);
                        while (done == 0)
                        {
                            Thread.Sleep(1);
                            done = CardFunction.m_2410C.check_done(cardNo, axis);
                        }
                    }
                    // Read from the combo boxes at this moment rather than from the table, so all
                    // loaded points share one action and one parameter.
                    ushort action = ushort.Parse(ActionCom.SelectedItem.ToString());
                    ushort actPara = (ushort)ActParaCom.SelectedIndex;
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
                        curPos = CardFunction.m_LTDMC.get_position(cardNo, axis);
                        // Each point's compare direction is set relative to the previous point,
                        // starting from the position read after the first move. At position 100
                        // with points 100, 500, 300, the directions are 0 (100 is not above 100),
                        // 1 (500 > 100) and 0 (300 < 500). A failed add shows a message box from
                        // this worker thread, and the loop continues.
                        foreach (Int32 tempPos1 in ptList)
                        {
                            if (tempPos1 > curPos)
                                dir_comp = 1;
                            else
                                dir_comp = 0;
                            ret = CardFunction.m_LTDMC.compare_add_point(cardNo, axis, tempPos1, dir_comp, action, actPara, 0);
                            if (ret != 0)
                            {
                                MessageBox.Show("比较点添加失败");
                            }
                            curPos = tempPos1;
                        }
                    }
                    if (m_cardType == "DMC2410C")
                    {
                        curPos = CardFunction.m_2410C.get_position(cardNo, axis);
                        // For m_2410C the selected output index is raised by one unless the action
                        // is 11 or 13; for example, ActParaCom index 0 with action 3 is sent as 1.
                        switch (action)
                        {
                            case 11:
                                break;
                            case 13:
                                break;
                            default:
                                actPara++;
                                break;
                        }
                        foreach (Int32 tempPos1 in ptList)
                        {
                            if (tempPos1 > curPos)
                                dir_comp = 1;
                            else
                                dir_comp = 0;
                            ret = CardFunction.m_2410C.compare_add_point(cardNo, axis, tempPos1, dir_comp, action, actPara, 0);
                            if (ret != 0)
                            {
                                MessageBox.Show("比较点添加失败");
                            }
                            curPos = tempPos1;
                        }
                    }
                }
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
                    done = CardFunction.m_LTDMC.check_done(cardNo, axis);
                }
                if (m_cardType == "DMC2410C")
                {
                    done = CardFunction.m_2410C.check_done(cardNo, axis);
                }
                if (m_cardType == "DMC5480")
                {
                    done = CardFunction.m_5480.check_done(cardNo, axis);
                }
                // Polls check_done in a tight loop until the axis reports done; the card type
                // decides which member is polled.
                while (done == 0)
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
                        done = CardFunction.m_LTDMC.check_done(cardNo, axis);
                    }
                    if (m_cardType == "DMC5480")
                    {
                        done = CardFunction.m_5480.check_done(cardNo, axis);
                    }
                    if (m_cardType == "DMC2410C")
                    {
                        done = CardFunction.m_2410C.check_done(cardNo, axis);
                    }
                }
                // Issues the move to this point without waiting; the wait for it happens at the
                // top of the next iteration, and after the last point nothing waits for it. On the
                // first iteration this is a second pmove with the same arguments as the one above.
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
                    CardFunction.m_LTDMC.set_profile(cardNo, axis, 0, speed, acc, dec, 0);
                    CardFunction.m_LTDMC.set_s_profile(cardNo, axis, 0, sPara);
                    CardFunction.m_LTDMC.pmove(cardNo, axis, tempPos, dir);
                    done = CardFunction.m_LTDMC.check_done(cardNo, axis);
                }
                if (m_cardType == "DMC5480")
                {
                    CardFunction.m_5480.set_profile(cardNo, axis, 0, speed, acc, dec, 0);
                    CardFunction.m_5480.set_s_profile(cardNo, axis, 0, sPara);
                    CardFunction.m_5480.pmove(cardNo, axis, tempPos, dir);
                    done = CardFunction.m_5480.check_done(cardNo, axis);
                }
                if (m_cardType == "DMC2410C")
                {
                    CardFunction.m_2410C.set_profile(cardNo, axis, 0, speed, acc, dec, 0);
                    CardFunction.m_2410C.pmove(cardNo, axis, tempPos, dir);
                    done = CardFunction.m_2410C.check_done(cardNo, axis);
                }
                // Only the first iteration loads the comparator; later iterations just wait and
                // move.
                loopCounter++;
            }
            // Cleared before the closing Abort call, so the start button can launch a new run.
            m_bComMove = false;
            myThread.Abort();
        }

        /// <summary>
        /// Chooses the selection color from the grid's current cell, not from the cell being
        /// formatted. Nothing changes while the current cell is in column 0. Otherwise, value cells
        /// get a light gray selection color when the current cell is read-only, and the grid's
        /// default color when it is not.
        /// </summary>
        private void sinCompareDgv_CellFormatting(object sender, DataGridViewCellFormattingEventArgs e)
        {
            if (sinCompareDgv.CurrentCell.ColumnIndex <= 0)
                return;

            if (e.ColumnIndex > 0 && sinCompareDgv.CurrentCell.ReadOnly == true)
                e.CellStyle.SelectionBackColor = Color.LightGray;
            else
                e.CellStyle.SelectionBackColor = sinCompareDgv.DefaultCellStyle.SelectionBackColor;
        }
        
        /// <summary>
        /// Sends F4 when a combo cell is entered, so its drop-down opens as soon as the cell is
        /// reached.
        /// </summary>
        private void sinCompareDgv_CellEnter(object sender, DataGridViewCellEventArgs e)
        {
            DataGridView dgv = (DataGridView)sender;
            if (dgv.Rows[e.RowIndex].Cells[e.ColumnIndex] is DataGridViewComboBoxCell)
                SendKeys.Send("{F4}");
        }

        /// <summary>
        /// Opens the help file motionHelp.chm at the keyword-index entry for this page.
        /// </summary>
        private void helpBtn_Click(object sender, EventArgs e)
        {
            string hlpFile = "motionHelp.chm";
            Help.ShowHelp(this, hlpFile, HelpNavigator.KeywordIndex, "辅助功能-单轴位置比较");
        }
        /// <summary>
        /// Disposes the components container, which owns workTimer, before the base control
        /// disposes its children.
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
        /// Creates and places the child controls and sets the radio defaults: posRadio1, stopRadio2
        /// and commandRadio1 checked. It also wires the grid, timer, button, paint, mouse and Load
        /// handlers. comStatusDgv and comAddPointBtn are made invisible here, and nothing in this
        /// class shows them again.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.sinCompareDgv = new MyDataGridView.CollapseDataGridView();
            this.comStatusDgv = new System.Windows.Forms.DataGridView();
            this.workTimer = new System.Windows.Forms.Timer(this.components);
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.posRadio2 = new System.Windows.Forms.RadioButton();
            this.posRadio1 = new System.Windows.Forms.RadioButton();
            this.groupBox2 = new System.Windows.Forms.GroupBox();
            this.stopRadio2 = new System.Windows.Forms.RadioButton();
            this.stopRadio1 = new System.Windows.Forms.RadioButton();
            this.groupBox3 = new System.Windows.Forms.GroupBox();
            this.commandRadio2 = new System.Windows.Forms.RadioButton();
            this.commandRadio1 = new System.Windows.Forms.RadioButton();
            this.comConfigBtn = new System.Windows.Forms.Button();
            this.comAddPointBtn = new System.Windows.Forms.Button();
            this.comClearPointBtn = new System.Windows.Forms.Button();
            this.comStartBtn = new System.Windows.Forms.Button();
            this.comStopBtn = new System.Windows.Forms.Button();
            this.comClearBtn = new System.Windows.Forms.Button();
            this.axisNumCombo = new System.Windows.Forms.ComboBox();
            this.label1 = new System.Windows.Forms.Label();
            this.scopeComPic = new System.Windows.Forms.PictureBox();
            this.picParamBtn = new System.Windows.Forms.Button();
            this.ActionCom = new System.Windows.Forms.ComboBox();
            this.ActParaCom = new System.Windows.Forms.ComboBox();
            this.label2 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.curposText = new System.Windows.Forms.TextBox();
            this.label5 = new System.Windows.Forms.Label();
            this.remainPointTextBox = new System.Windows.Forms.TextBox();
            this.label6 = new System.Windows.Forms.Label();
            this.runnedPointTextBox = new System.Windows.Forms.TextBox();
            this.label7 = new System.Windows.Forms.Label();
            this.composText = new System.Windows.Forms.TextBox();
            this.label8 = new System.Windows.Forms.Label();
            this.selectXposTextBox = new System.Windows.Forms.TextBox();
            this.outputStatus = new System.Windows.Forms.PictureBox();
            this.xStatusPic = new System.Windows.Forms.PictureBox();
            this.label9 = new System.Windows.Forms.Label();
            this.helpBtn = new System.Windows.Forms.Button();
            ((System.ComponentModel.ISupportInitialize)(this.sinCompareDgv)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.comStatusDgv)).BeginInit();
            this.groupBox1.SuspendLayout();
            this.groupBox2.SuspendLayout();
            this.groupBox3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.scopeComPic)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.outputStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xStatusPic)).BeginInit();
            this.SuspendLayout();
            // 
            // sinCompareDgv
            // 
            this.sinCompareDgv.AllowUserToAddRows = false;
            this.sinCompareDgv.AllowUserToDeleteRows = false;
            this.sinCompareDgv.BackgroundColor = System.Drawing.SystemColors.Control;
            this.sinCompareDgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.sinCompareDgv.Location = new System.Drawing.Point(0, 1);
            this.sinCompareDgv.Name = "sinCompareDgv";
            this.sinCompareDgv.RowHeadersWidth = 20;
            this.sinCompareDgv.RowTemplate.Height = 23;
            this.sinCompareDgv.Size = new System.Drawing.Size(772, 362);
            this.sinCompareDgv.TabIndex = 0;
            this.sinCompareDgv.CellEnter += new System.Windows.Forms.DataGridViewCellEventHandler(this.sinCompareDgv_CellEnter);
            this.sinCompareDgv.CellFormatting += new System.Windows.Forms.DataGridViewCellFormattingEventHandler(this.sinCompareDgv_CellFormatting);
            this.sinCompareDgv.CellValueChanged += new System.Windows.Forms.DataGridViewCellEventHandler(this.sinCompareDgv_CellValueChanged);
            // 
            // comStatusDgv
            // 
            this.comStatusDgv.AllowUserToAddRows = false;
            this.comStatusDgv.AllowUserToDeleteRows = false;
            this.comStatusDgv.BackgroundColor = System.Drawing.SystemColors.Control;
            this.comStatusDgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.comStatusDgv.Location = new System.Drawing.Point(0, 203);
            this.comStatusDgv.Name = "comStatusDgv";
            this.comStatusDgv.RowHeadersWidth = 25;
            this.comStatusDgv.RowTemplate.Height = 23;
            this.comStatusDgv.Size = new System.Drawing.Size(772, 145);
            this.comStatusDgv.TabIndex = 1;
            this.comStatusDgv.Visible = false;
            // 
            // workTimer
            // 
            this.workTimer.Tick += new System.EventHandler(this.workTimer_Tick);
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.posRadio2);
            this.groupBox1.Controls.Add(this.posRadio1);
            this.groupBox1.Location = new System.Drawing.Point(784, 23);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(98, 71);
            this.groupBox1.TabIndex = 2;
            this.groupBox1.TabStop = false;
            this.groupBox1.Text = "位置坐标";
            // 
            // posRadio2
            // 
            this.posRadio2.AutoSize = true;
            this.posRadio2.Location = new System.Drawing.Point(13, 42);
            this.posRadio2.Name = "posRadio2";
            this.posRadio2.Size = new System.Drawing.Size(71, 16);
            this.posRadio2.TabIndex = 1;
            this.posRadio2.Text = "绝对坐标";
            this.posRadio2.UseVisualStyleBackColor = true;
            // 
            // posRadio1
            // 
            this.posRadio1.AutoSize = true;
            this.posRadio1.Checked = true;
            this.posRadio1.Location = new System.Drawing.Point(13, 20);
            this.posRadio1.Name = "posRadio1";
            this.posRadio1.Size = new System.Drawing.Size(71, 16);
            this.posRadio1.TabIndex = 0;
            this.posRadio1.TabStop = true;
            this.posRadio1.Text = "相对坐标";
            this.posRadio1.UseVisualStyleBackColor = true;
            // 
            // groupBox2
            // 
            this.groupBox2.Controls.Add(this.stopRadio2);
            this.groupBox2.Controls.Add(this.stopRadio1);
            this.groupBox2.Location = new System.Drawing.Point(784, 110);
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.Size = new System.Drawing.Size(98, 71);
            this.groupBox2.TabIndex = 2;
            this.groupBox2.TabStop = false;
            this.groupBox2.Text = "停止方式";
            // 
            // stopRadio2
            // 
            this.stopRadio2.AutoSize = true;
            this.stopRadio2.Checked = true;
            this.stopRadio2.Location = new System.Drawing.Point(13, 42);
            this.stopRadio2.Name = "stopRadio2";
            this.stopRadio2.Size = new System.Drawing.Size(71, 16);
            this.stopRadio2.TabIndex = 1;
            this.stopRadio2.TabStop = true;
            this.stopRadio2.Text = "减速停止";
            this.stopRadio2.UseVisualStyleBackColor = true;
            // 
            // stopRadio1
            // 
            this.stopRadio1.AutoSize = true;
            this.stopRadio1.Location = new System.Drawing.Point(13, 20);
            this.stopRadio1.Name = "stopRadio1";
            this.stopRadio1.Size = new System.Drawing.Size(71, 16);
            this.stopRadio1.TabIndex = 0;
            this.stopRadio1.TabStop = true;
            this.stopRadio1.Text = "立即停止";
            this.stopRadio1.UseVisualStyleBackColor = true;
            // 
            // groupBox3
            // 
            this.groupBox3.Controls.Add(this.commandRadio2);
            this.groupBox3.Controls.Add(this.commandRadio1);
            this.groupBox3.Location = new System.Drawing.Point(784, 198);
            this.groupBox3.Name = "groupBox3";
            this.groupBox3.Size = new System.Drawing.Size(98, 71);
            this.groupBox3.TabIndex = 2;
            this.groupBox3.TabStop = false;
            this.groupBox3.Text = "位置计数选择";
            // 
            // commandRadio2
            // 
            this.commandRadio2.AutoSize = true;
            this.commandRadio2.Location = new System.Drawing.Point(13, 42);
            this.commandRadio2.Name = "commandRadio2";
            this.commandRadio2.Size = new System.Drawing.Size(71, 16);
            this.commandRadio2.TabIndex = 1;
            this.commandRadio2.TabStop = true;
            this.commandRadio2.Text = "反馈位置";
            this.commandRadio2.UseVisualStyleBackColor = true;
            // 
            // commandRadio1
            // 
            this.commandRadio1.AutoSize = true;
            this.commandRadio1.Checked = true;
            this.commandRadio1.Location = new System.Drawing.Point(13, 20);
            this.commandRadio1.Name = "commandRadio1";
            this.commandRadio1.Size = new System.Drawing.Size(71, 16);
            this.commandRadio1.TabIndex = 0;
            this.commandRadio1.TabStop = true;
            this.commandRadio1.Text = "指令位置";
            this.commandRadio1.UseVisualStyleBackColor = true;
            // 
            // comConfigBtn
            // 
            this.comConfigBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.comConfigBtn.Location = new System.Drawing.Point(784, 311);
            this.comConfigBtn.Name = "comConfigBtn";
            this.comConfigBtn.Size = new System.Drawing.Size(98, 47);
            this.comConfigBtn.TabIndex = 3;
            this.comConfigBtn.Text = "配置比较器";
            this.comConfigBtn.UseVisualStyleBackColor = true;
            this.comConfigBtn.Click += new System.EventHandler(this.comConfigBtn_Click);
            // 
            // comAddPointBtn
            // 
            this.comAddPointBtn.Location = new System.Drawing.Point(210, 531);
            this.comAddPointBtn.Name = "comAddPointBtn";
            this.comAddPointBtn.Size = new System.Drawing.Size(98, 39);
            this.comAddPointBtn.TabIndex = 3;
            this.comAddPointBtn.Text = "添加比较点";
            this.comAddPointBtn.UseVisualStyleBackColor = true;
            this.comAddPointBtn.Visible = false;
            this.comAddPointBtn.Click += new System.EventHandler(this.comAddPointBtn_Click);
            // 
            // comClearPointBtn
            // 
            this.comClearPointBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.comClearPointBtn.Location = new System.Drawing.Point(784, 358);
            this.comClearPointBtn.Name = "comClearPointBtn";
            this.comClearPointBtn.Size = new System.Drawing.Size(98, 47);
            this.comClearPointBtn.TabIndex = 3;
            this.comClearPointBtn.Text = "清除数据";
            this.comClearPointBtn.UseVisualStyleBackColor = true;
            this.comClearPointBtn.Click += new System.EventHandler(this.comClearPointBtn_Click);
            // 
            // comStartBtn
            // 
            this.comStartBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.comStartBtn.Location = new System.Drawing.Point(784, 405);
            this.comStartBtn.Name = "comStartBtn";
            this.comStartBtn.Size = new System.Drawing.Size(98, 47);
            this.comStartBtn.TabIndex = 3;
            this.comStartBtn.Text = "启动";
            this.comStartBtn.UseVisualStyleBackColor = true;
            this.comStartBtn.Click += new System.EventHandler(this.comStartBtn_Click);
            // 
            // comStopBtn
            // 
            this.comStopBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.comStopBtn.Location = new System.Drawing.Point(784, 452);
            this.comStopBtn.Name = "comStopBtn";
            this.comStopBtn.Size = new System.Drawing.Size(98, 47);
            this.comStopBtn.TabIndex = 3;
            this.comStopBtn.Text = "停止";
            this.comStopBtn.UseVisualStyleBackColor = true;
            this.comStopBtn.Click += new System.EventHandler(this.comStopBtn_Click);
            // 
            // comClearBtn
            // 
            this.comClearBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.comClearBtn.Location = new System.Drawing.Point(784, 499);
            this.comClearBtn.Name = "comClearBtn";
            this.comClearBtn.Size = new System.Drawing.Size(98, 47);
            this.comClearBtn.TabIndex = 3;
            this.comClearBtn.Text = "计数器清零";
            this.comClearBtn.UseVisualStyleBackColor = true;
            this.comClearBtn.Click += new System.EventHandler(this.comClearBtn_Click);
            // 
            // axisNumCombo
            // 
            this.axisNumCombo.FormattingEnabled = true;
            this.axisNumCombo.Location = new System.Drawing.Point(36, 369);
            this.axisNumCombo.Name = "axisNumCombo";
            this.axisNumCombo.Size = new System.Drawing.Size(45, 20);
            this.axisNumCombo.TabIndex = 4;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(7, 374);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(29, 12);
            this.label1.TabIndex = 5;
            this.label1.Text = "轴号";
            // 
            // scopeComPic
            // 
            this.scopeComPic.BackColor = System.Drawing.Color.Black;
            this.scopeComPic.Cursor = System.Windows.Forms.Cursors.Cross;
            this.scopeComPic.Location = new System.Drawing.Point(0, 424);
            this.scopeComPic.Name = "scopeComPic";
            this.scopeComPic.Size = new System.Drawing.Size(772, 112);
            this.scopeComPic.TabIndex = 6;
            this.scopeComPic.TabStop = false;
            this.scopeComPic.Paint += new System.Windows.Forms.PaintEventHandler(this.scopeComPic_Paint);
            this.scopeComPic.MouseDown += new System.Windows.Forms.MouseEventHandler(this.scopeComPic_MouseDown);
            // 
            // picParamBtn
            // 
            this.picParamBtn.Location = new System.Drawing.Point(697, 384);
            this.picParamBtn.Name = "picParamBtn";
            this.picParamBtn.Size = new System.Drawing.Size(75, 23);
            this.picParamBtn.TabIndex = 7;
            this.picParamBtn.Text = "绘图参数";
            this.picParamBtn.UseVisualStyleBackColor = true;
            this.picParamBtn.Click += new System.EventHandler(this.picParamBtn_Click);
            // 
            // ActionCom
            // 
            this.ActionCom.FormattingEnabled = true;
            this.ActionCom.Location = new System.Drawing.Point(143, 370);
            this.ActionCom.Name = "ActionCom";
            this.ActionCom.Size = new System.Drawing.Size(45, 20);
            this.ActionCom.TabIndex = 8;
            // 
            // ActParaCom
            // 
            this.ActParaCom.FormattingEnabled = true;
            this.ActParaCom.Location = new System.Drawing.Point(143, 398);
            this.ActParaCom.Name = "ActParaCom";
            this.ActParaCom.Size = new System.Drawing.Size(45, 20);
            this.ActParaCom.TabIndex = 9;
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(92, 375);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(41, 12);
            this.label2.TabIndex = 10;
            this.label2.Text = "Action";
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(92, 402);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(47, 12);
            this.label3.TabIndex = 11;
            this.label3.Text = "ActPara";
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(242, 377);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(53, 12);
            this.label4.TabIndex = 12;
            this.label4.Text = "当前位置";
            // 
            // curposText
            // 
            this.curposText.Location = new System.Drawing.Point(320, 372);
            this.curposText.Name = "curposText";
            this.curposText.Size = new System.Drawing.Size(45, 21);
            this.curposText.TabIndex = 13;
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Location = new System.Drawing.Point(522, 403);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(65, 12);
            this.label5.TabIndex = 12;
            this.label5.Text = "可用比较点";
            // 
            // remainPointTextBox
            // 
            this.remainPointTextBox.Location = new System.Drawing.Point(591, 398);
            this.remainPointTextBox.Name = "remainPointTextBox";
            this.remainPointTextBox.Size = new System.Drawing.Size(45, 21);
            this.remainPointTextBox.TabIndex = 13;
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.Location = new System.Drawing.Point(522, 375);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(65, 12);
            this.label6.TabIndex = 12;
            this.label6.Text = "已比较点数";
            // 
            // runnedPointTextBox
            // 
            this.runnedPointTextBox.Location = new System.Drawing.Point(592, 369);
            this.runnedPointTextBox.Name = "runnedPointTextBox";
            this.runnedPointTextBox.Size = new System.Drawing.Size(45, 21);
            this.runnedPointTextBox.TabIndex = 13;
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.Location = new System.Drawing.Point(242, 402);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(77, 12);
            this.label7.TabIndex = 12;
            this.label7.Text = "当前比较位置";
            // 
            // composText
            // 
            this.composText.Location = new System.Drawing.Point(320, 397);
            this.composText.Name = "composText";
            this.composText.Size = new System.Drawing.Size(45, 21);
            this.composText.TabIndex = 13;
            // 
            // label8
            // 
            this.label8.AutoSize = true;
            this.label8.Location = new System.Drawing.Point(385, 377);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(65, 12);
            this.label8.TabIndex = 12;
            this.label8.Text = "操作点位置";
            // 
            // selectXposTextBox
            // 
            this.selectXposTextBox.Location = new System.Drawing.Point(451, 372);
            this.selectXposTextBox.Name = "selectXposTextBox";
            this.selectXposTextBox.Size = new System.Drawing.Size(45, 21);
            this.selectXposTextBox.TabIndex = 13;
            // 
            // outputStatus
            // 
            this.outputStatus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom;
            this.outputStatus.Location = new System.Drawing.Point(202, 401);
            this.outputStatus.Name = "outputStatus";
            this.outputStatus.Size = new System.Drawing.Size(15, 15);
            this.outputStatus.TabIndex = 14;
            this.outputStatus.TabStop = false;
            // 
            // xStatusPic
            // 
            this.xStatusPic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom;
            this.xStatusPic.Location = new System.Drawing.Point(66, 402);
            this.xStatusPic.Name = "xStatusPic";
            this.xStatusPic.Size = new System.Drawing.Size(15, 15);
            this.xStatusPic.TabIndex = 14;
            this.xStatusPic.TabStop = false;
            // 
            // label9
            // 
            this.label9.AutoSize = true;
            this.label9.Location = new System.Drawing.Point(7, 403);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(41, 12);
            this.label9.TabIndex = 15;
            this.label9.Text = "轴状态";
            // 
            // helpBtn
            // 
            this.helpBtn.BackColor = System.Drawing.SystemColors.Control;
            this.helpBtn.BackgroundImage = global::FenroFen.Properties.Resources.HelpS;
            this.helpBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom;
            this.helpBtn.Location = new System.Drawing.Point(888, 3);
            this.helpBtn.Name = "helpBtn";
            this.helpBtn.Size = new System.Drawing.Size(25, 25);
            this.helpBtn.TabIndex = 19;
            this.helpBtn.UseVisualStyleBackColor = false;
            this.helpBtn.Click += new System.EventHandler(this.helpBtn_Click);
            // 
            // compareSinLower
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.helpBtn);
            this.Controls.Add(this.label9);
            this.Controls.Add(this.xStatusPic);
            this.Controls.Add(this.outputStatus);
            this.Controls.Add(this.remainPointTextBox);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.runnedPointTextBox);
            this.Controls.Add(this.selectXposTextBox);
            this.Controls.Add(this.composText);
            this.Controls.Add(this.curposText);
            this.Controls.Add(this.label6);
            this.Controls.Add(this.label8);
            this.Controls.Add(this.label7);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.ActParaCom);
            this.Controls.Add(this.ActionCom);
            this.Controls.Add(this.picParamBtn);
            this.Controls.Add(this.scopeComPic);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.axisNumCombo);
            this.Controls.Add(this.comClearBtn);
            this.Controls.Add(this.comStopBtn);
            this.Controls.Add(this.comStartBtn);
            this.Controls.Add(this.comClearPointBtn);
            this.Controls.Add(this.comAddPointBtn);
            this.Controls.Add(this.comConfigBtn);
            this.Controls.Add(this.groupBox3);
            this.Controls.Add(this.groupBox2);
            this.Controls.Add(this.groupBox1);
            this.Controls.Add(this.comStatusDgv);
            this.Controls.Add(this.sinCompareDgv);
            this.Name = "compareSinLower";
            this.Size = new System.Drawing.Size(914, 570);
            this.Load += new System.EventHandler(this.compareSinLower_Load);
            ((System.ComponentModel.ISupportInitialize)(this.sinCompareDgv)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.comStatusDgv)).EndInit();
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            this.groupBox2.ResumeLayout(false);
            this.groupBox2.PerformLayout();
            this.groupBox3.ResumeLayout(false);
            this.groupBox3.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.scopeComPic)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.outputStatus)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xStatusPic)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
    }

}
