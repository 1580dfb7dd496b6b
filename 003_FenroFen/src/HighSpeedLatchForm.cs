/*
 * Shows a high-speed latch page for a motion control card: an upper collapsible grid, built from
 * the shared configuration DataTable, holds per-LTC latch settings, and a lower grid has one row
 * per axis with its latch source, current position, a value looked up by index and the latched
 * values. Load builds both grids, creates the search-index and latched-count text boxes,
 * translates the texts and starts a 100 ms timer that polls the card through CardFunction.m_LTDMC.
 * Valid edits in the upper grid are written back into m_table. The configure, reset, search and
 * timer handlers all reread m_table and the source column of the status grid on each call instead
 * of keeping copies. Upper-grid column c, the table's 轴数 value c and array slot c − 1 all mean the
 * same latch, which is how cells, table rows and arrays line up.
 */
using FenroFen;
using MyDataGridView;
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace FenroFen
{
    /// <summary>
    /// 高速锁存功能宏观界面
    /// </summary>
    public partial class HighSpeedLatchForm : UserControl
    {
        #region 相关设置

        /// <summary>
        /// 当前运动控制器卡号
        /// </summary>
        public int m_cardNo;
        /// <summary>
        /// 当前运动控制器卡类型
        /// </summary>
        public string m_cardType;
        /// <summary>
        /// 卡总轴数
        /// </summary>
        public int m_totalAxisNum = 2;
        /// <summary>
        /// 卡命令结果为255  所有命令成功返回值为0 所有轴运动完成返回数为1024
        /// </summary>
        public int m_comNum = 256;
        /// <summary>
        /// 锁存器数量
        /// </summary>
        public int m_ltcNum = 2;
        /// <summary>
        /// mainForm.m_curindex=1   RTEX卡
        /// mainForm.m_curindex=2   CAN卡
        /// </summary>
        DataTable m_table = mainForm.m_tableList[mainForm.m_curindex];
        #endregion

        #region 初始化


        /// <summary>
        /// 查找到位置输入值
        /// </summary>
        List<TextBox> m_searchIndex = new List<TextBox>();
        /// <summary>
        /// 已锁存值
        /// </summary>
        List<TextBox> m_latched = new List<TextBox>();
        /// <summary>
        /// 构造函数
        /// </summary>
        public HighSpeedLatchForm()
        {
            // Only the designer controls are created here. The grid contents and the text boxes
            // wait for the Load handler because they depend on m_totalAxisNum, m_ltcNum and
            // m_cardType, and as public fields those can only be assigned after the constructor
            // has returned.
            InitializeComponent();
        }
        /// <summary>
        ///高速锁存功能初始化
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void HighSpeedLatchForm_Load(object sender, EventArgs e)
        {
            //界面相关设置
            creathighSpeedLatchDgv(highSpeedLatchDgv);
            GlobalVariables.openGrid(highSpeedLatchDgv);
            //搜索到索引文本设置
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                // One editable box per axis, holding the stored-value index to look up. The list
                // position is the axis number, and search_Click parses the boxes in that order.
                TextBox textBox_search = new TextBox();
                textBox_search.KeyPress += new KeyPressEventHandler(search_KeyPress);
                textBox_search.Leave += new EventHandler(search_Leave);
                m_searchIndex.Add(textBox_search);
            }
            //已搜索到的位置显示
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                // Display-only boxes for the latched count. They are disabled so they can't be
                // typed into, and the timer overwrites their text on every tick.
                TextBox textBox_latched = new TextBox();
                textBox_latched.Enabled = false;
                m_latched.Add(textBox_latched);
            }
            // Only these two models offer simultaneous latching. On any other card type the box
            // stays disabled, as the designer left it, and config_Click reads its state only
            // inside the branch for these same two models.
            if ((m_cardType == "DMC3410" || m_cardType == "DMC5410"))
            {
                AllCheckBox.Enabled = true;
            }
            // This must run after both text box lists are filled, because it positions
            // m_searchIndex[i] and m_latched[i] by index. It walks m_latched up to m_ltcNum, so
            // m_ltcNum must not exceed m_totalAxisNum.
            LayoutUI(searchStatusDgv);
            searchStatusDgv.Enabled = true;
            // The timer starts only once the status grid has its rows, because every tick reads
            // Cells[1] of rows 0 to m_totalAxisNum − 1. Tick events are handled on this UI thread,
            // so the interval set on the next line is in place before the first tick can run.
            workTimer.Enabled = true;
            workTimer.Interval = 100;
            // Translation runs last, so it also reaches the text boxes that LayoutUI just added to
            // Controls, and their text "0" goes through the same lookup.
            setString();
        }


        /// <summary>
        /// 设置语言
        /// </summary>
        private void setString()
        {
            string result = this.Text;
            // Only the direct children of this control are visited. Grid headers and cells are
            // translated separately, as the columns and cells are built.
            foreach (Control cont in this.Controls)
            {
                result = cont.Text;
                // The lookup takes the current text and hands its result back through the ref
                // argument, and that result then replaces the control's text.
                GlobalVariables.g_LangManager.GetControlContext(result, ref result);
                cont.Text = result;
            }
        }
        /// <summary>
        /// 界面参数初始化
        /// </summary>
        /// <param name="dgv">高速锁存状态值显示表格</param>
        private void LayoutUI(DataGridView dgv)
        {
            // Placeholder sizes. Further down they are replaced by the default width of a new
            // column and the default height of a new row.
            int labelwidth = 25;
            int labelheight = 25;
            //计算写最后一列长度
            int width = dgv.Width - 25;

            //初始化头部
            string strResult = this.Text;
            // Each of the first four columns keeps the default width of a new column, 100 pixels,
            // and that width is subtracted from a running total so the last column fills what is
            // left. With the designer width of 835 this is 835 − 25 = 810, minus 4 × 100, leaving
            // 410.
            DataGridViewColumn column = new DataGridViewTextBoxColumn();

            // Column 0 holds the read-only axis label "#n".
            column.HeaderText = "轴号";
            //多语言的改变  
            strResult = column.HeaderText;
            // Only the displayed header text is translated. Every handler still reaches these
            // columns by index 0 to 4, so the order of the inserts must not change.
            GlobalVariables.g_LangManager.GetGridContext(strResult, ref strResult);
            column.HeaderText = strResult;

            column.ReadOnly = true;
            column.SortMode = DataGridViewColumnSortMode.NotSortable;
            column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
            column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
            dgv.Columns.Insert(0, column);

            width -= column.Width;
            column    = new DataGridViewTextBoxColumn();

            // Column 1 is the only editable column, and its cells are combo boxes. The config,
            // reset, search and timer handlers compare the cell text with the untranslated labels
            // 指令位置 and 反馈位置 only, and any other text leaves that axis's source at 0.
            column.HeaderText = "锁存源选择";
            //多语言的改变  
            strResult = column.HeaderText;
            GlobalVariables.g_LangManager.GetGridContext(strResult, ref strResult);
            column.HeaderText = strResult;

            column.ReadOnly = false;
            column.SortMode = DataGridViewColumnSortMode.NotSortable;
            column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
            column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
            dgv.Columns.Insert(1, column);

            width -= column.Width;
            column = new DataGridViewTextBoxColumn();
            // Column 2 is refilled on every tick with the axis's command or encoder position.
            column.HeaderText = "当前位置";
            //多语言的改变  
            strResult = column.HeaderText;
            GlobalVariables.g_LangManager.GetGridContext(strResult, ref strResult);
            column.HeaderText = strResult;

            column.ReadOnly = true;
            column.SortMode = DataGridViewColumnSortMode.NotSortable;
            column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
            column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
            dgv.Columns.Insert(2, column);


            width -= column.Width;
            column = new DataGridViewTextBoxColumn();
            // Column 3 is written only by search_Click, with the latched value at the typed index.
            column.HeaderText = "查找到位置";
            //多语言的改变  
            strResult = column.HeaderText;
            GlobalVariables.g_LangManager.GetGridContext(strResult, ref strResult);
            column.HeaderText = strResult;

            column.ReadOnly = true;
            column.SortMode = DataGridViewColumnSortMode.NotSortable;
            column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
            column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
            dgv.Columns.Insert(3, column);

            width -= column.Width;
            column = new DataGridViewTextBoxColumn();

            // Column 4 is rewritten on every tick with either the single latched value or, in mode
            // 2, the comma-joined list.
            column.HeaderText = "已锁存位置";
            //多语言的改变  
            strResult = column.HeaderText;
            GlobalVariables.g_LangManager.GetGridContext(strResult, ref strResult);
            column.HeaderText = strResult;

            column.ReadOnly = true;
            column.SortMode = DataGridViewColumnSortMode.NotSortable;
            column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
            column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
            // The last column takes the remaining width, so the five columns together span the
            // grid width less 25 pixels.
            column.Width = width;
            dgv.Columns.Insert(4, column);


            //清空行和数据源
            dgv.Rows.Clear();
            // The rows are built by hand below, and a DataGridView with a data source set does not
            // accept rows added directly, so any binding is cleared first.
            dgv.DataSource = null;

            // One row per axis, with the row index equal to the axis number. The handlers rely on
            // this when they read Rows[i].
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                DataGridViewRow row = new DataGridViewRow();
                //行数据
                DataGridViewTextBoxCell cell0 = new DataGridViewTextBoxCell();
                cell0.Value = "#" + i.ToString();
                row.Cells.Add(cell0);

                // A combo cell placed in a text-box column. A row may mix cell types, and the
                // CellEnter handler checks for this cell type to open the list.
                DataGridViewComboBoxCell cell1 = new DataGridViewComboBoxCell();
                // The starting value is the translated command-position label, the same text as
                // the first item added below, so the cell opens on a valid choice.
                cell1.Value = "指令位置";
                strResult = cell1.Value.ToString();
                GlobalVariables.g_LangManager.GetGridContext(strResult, ref strResult);
                cell1.Value = strResult;
                strResult = "指令位置";
                GlobalVariables.g_LangManager.GetGridContext(strResult, ref strResult);
                cell1.Items.Add(strResult);
                strResult = "反馈位置";
                GlobalVariables.g_LangManager.GetGridContext(strResult, ref strResult);
                cell1.Items.Add(strResult);

                row.Cells.Add(cell1);

                // Columns 2 to 4 start at "0" until the timer and the search button overwrite
                // them.
                for (int j = 0; j < 3; j++)
                {
                    DataGridViewTextBoxCell cell2 = new DataGridViewTextBoxCell();
                    cell2.Value = "0";
                    row.Cells.Add(cell2);
                }
                dgv.Rows.Add(row);

            }
            // A spare row and column supply the default row height and column width used to place
            // the text boxes.
            DataGridViewRow row1 = new DataGridViewRow();
            DataGridViewColumn column1 = new DataGridViewTextBoxColumn();
            labelwidth = column1.Width;
            labelheight = row1.Height;

            // The status grid is sized to its rows plus 40 pixels; with two axes that is twice the
            // default row height plus 40.
            this.searchStatusDgv.Height = labelheight * m_totalAxisNum + 40;
            //纵向搜索到索引号
            int x = this.searchLable.Location.X;
            // Adding the header height to the label's Y lines the first box up with row 0. The
            // label sits at (866, 259), the same Y as the status grid, so box i lands at (866, 259
            // + header height + i × row height), beside row i.
            int y = this.searchLable.Location.Y + searchStatusDgv.ColumnHeadersHeight;
            int h = labelheight;
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                m_searchIndex[i].Location = new Point(x, y + i * h);
                m_searchIndex[i].Width = 60;
                //一行为高度
                m_searchIndex[i].Height = h - 2;
                m_searchIndex[i].Name = "#_" + i.ToString();
                m_searchIndex[i].Text = "0";
                this.Controls.Add(m_searchIndex[i]);
            }
            //横向已搜索到的编码器值

            x = searchStatusDgv.Location.X + labelwidth + 30;
            y = latchedLable.Location.Y;
            // The count boxes share the parameter grid's width past its label column. With two
            // latches each slot is (835 − 100 − 25) / 2 = 355 pixels, starting from x = 12 + 100 +
            // 30 = 142.
            int w = (highSpeedLatchDgv.Width - labelwidth - 25) / m_ltcNum;
            // This loop runs over latches, not axes, so m_latched must hold at least m_ltcNum
            // boxes. On the non-3410 models the timer writes box i / 4.
            for (int i = 0; i < m_ltcNum; i++)
            {
                // Each box is 5 pixels narrower than its slot, leaving a gap, and sits 2 pixels
                // above the label's Y.
                m_latched[i].Location = new Point(x + i * w, y - 2);
                m_latched[i].Width = w - 5;
                m_latched[i].Height = 30;
                m_latched[i].Name = "#_" + i.ToString();
                m_latched[i].Text = "0";
                this.Controls.Add(m_latched[i]);
            }
            //清除选定的单元格
            dgv.ClearSelection();
        }

        private void search_KeyPress(object sender, KeyPressEventArgs e)
        {
        }

        private void search_Leave(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// 创建高速锁存配置参数表格
        /// </summary>
        /// <param name="dgv">参数配置表格</param>
        private void creathighSpeedLatchDgv(DataGridView dgv)
        {
            // Builds the parameter grid in two passes over m_table: first the columns, from rows
            // whose 配置类型 is "0", then the rows, from rows whose 配置类型 is "10". Grid column c (1 to
            // num) holds the table rows whose 轴数 is c, so the column index doubles as the latch
            // number that writeTable matches later.
            int num = m_ltcNum;
            string result = this.Text;
            // Every table row with 配置类型 "0" inserts a full set of columns, one set per such row.
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow item in m_table.Rows)
                {
                    string type = item["配置类型"].ToString();
                    //配置类型为0
                    if (type == "0")
                    {
                        //表格参数项表头设置
                        DataGridViewColumn column = new DataGridViewTextBoxColumn();

                        column.HeaderText = "参数项";
                        result = column.HeaderText;
                        GlobalVariables.g_LangManager.GetGridContext(result, ref result);
                        column.HeaderText = result;

                        column.SortMode = DataGridViewColumnSortMode.NotSortable;
                        // The label column is 10 pixels wider than the default, so 110. The latch
                        // columns split the rest: (835 − 110 − 25) / 2 = 350 pixels each with two
                        // latches.
                        column.Width = column.Width + 10;
                        column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                        column.DefaultCellStyle.BackColor = System.Drawing.Color.LightGray;

                        //和参数项的差
                        int width = dgv.Width - column.Width - 25;
                        dgv.Columns.Insert(0, column);
                        //参数列表包括每个参数值的表格列
                        for (int i = 0; i < num; i++)
                        {
                            column = new DataGridViewTextBoxColumn();
                            // Headers count from LTC0, while the table's 轴数 for the same column
                            // counts from 1, so the header LTC0 is grid column 1 and 轴数 1.
                            column.HeaderText = "LTC" + i.ToString();
                            column.Width = width / num;
                            column.SortMode = DataGridViewColumnSortMode.NotSortable;
                            column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                            dgv.Columns.Insert(i + 1, column);
                        }
                    }
                }
            }

            //清空行和数据源
            dgv.Rows.Clear();
            dgv.DataSource = null;
            //向表格中添加数据
            if (m_table.Rows.Count > 0)
            {
                // Every table row is tested as a possible top-level row. Level-2 rows are reached
                // only through the nested scans under their level-1 group.
                foreach (DataRow item in m_table.Rows)
                {
                    //配置类型
                    string type = item["配置类型"].ToString();
                    //配置名称
                    string configName = item["配置名称"].ToString();
                    // Names are translated before they are compared, so parents and children are
                    // matched on translated text, and two different names that translate alike
                    // form one group.
                    result = configName;
                    GlobalVariables.g_LangManager.GetGridContext(result, ref result);
                    configName = result;
                    //配置项
                    string confitParam = item["配置项"].ToString();
                    result = confitParam;
                    GlobalVariables.g_LangManager.GetGridContext(result, ref result);
                    confitParam = result;
                    //级别
                    string level = item["级别"].ToString();
                    //配置值
                    string confitParamValue = item["配置值"].ToString();
                    //可编辑性
                    string controlType = item["控件类型"].ToString();
                    //参数对应轴数
                    string axis = item["轴数"].ToString();

                    // Level 1 with 轴数 "0" marks a group header: a bold, gray, read-only row that
                    // collects the group's level-2 items as child rows.
                    if (type == "10" && level == "1" && axis == "0")
                    {
                        //配置名称行
                        CollapseDataGridViewRow row = new CollapseDataGridViewRow();
                        row.DefaultCellStyle.BackColor = System.Drawing.Color.LightGray;
                        row.IsCollapse = true;

                        DataGridViewTextBoxCell cell0 = new DataGridViewTextBoxCell();
                        cell0.Value = confitParam;
                        // The bold font comes from the grid's default cell font, keeping its
                        // family and size and adding bold to its existing style bits.
                        System.Drawing.Font font = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | System.Drawing.FontStyle.Bold);
                        cell0.Style.Font = font;
                        row.Cells.Add(cell0);
                        row.ReadOnly = true;

                        //二级配置项
                        foreach (DataRow item1 in m_table.Rows)
                        {
                            //配置类型
                            string type1 = item1["配置类型"].ToString();
                            //配置名称
                            string configName1 = item1["配置名称"].ToString();
                            result = configName1;
                            GlobalVariables.g_LangManager.GetGridContext(result, ref result);
                            configName1 = result;
                            //配置项
                            string confitParam1 = item1["配置项"].ToString();
                            result = confitParam1;
                            GlobalVariables.g_LangManager.GetGridContext(result, ref result);
                            confitParam1 = result;
                            //级别
                            string level1 = item1["级别"].ToString();
                            //配置值
                            string confitParamValue1 = item1["配置值"].ToString();
                            //可编辑性
                            string controlType1 = item1["控件类型"].ToString();
                            //参数对应轴数
                            string axis1 = item1["轴数"].ToString();
                            // int.Parse runs on every scanned row before the filter is applied, so
                            // every row of m_table needs integer text in 轴数, or the load throws a
                            // FormatException.
                            int axisnum = int.Parse(axis1);
                            if (type1 == "10" && configName1 == configName && level1 == "2" && axis1 == "1")
                            {
                                DataGridViewRow rows = new DataGridViewRow();
                                DataGridViewTextBoxCell cell = new DataGridViewTextBoxCell();
                                cell.Value = confitParam1;
                                rows.Cells.Add(cell);
                                cell.ReadOnly = true;

                                // For each latch i from 1 to num, a third scan finds this item's
                                // level-2 rows with 轴数 i and adds one cell per match. The work
                                // grows with the cube of the table's row count, times num.
                                for (int i = 1; i <= num; i++)
                                {
                                    //添加LTC列
                                    foreach (DataRow item2 in m_table.Rows)
                                    {
                                        //配置类型
                                        string type2 = item2["配置类型"].ToString();
                                        //配置名称
                                        string configName2 = item2["配置名称"].ToString();
                                        result = configName2;
                                        GlobalVariables.g_LangManager.GetGridContext(result, ref result);
                                        configName2 = result;
                                        //配置项
                                        string confitParam2 = item2["配置项"].ToString();
                                        result = confitParam2;
                                        GlobalVariables.g_LangManager.GetGridContext(result, ref result);
                                        confitParam2 = result;
                                        //级别
                                        string level2 = item2["级别"].ToString();
                                        //配置值
                                        string confitParamValue2 = item2["配置值"].ToString();
                                        result = confitParamValue2;
                                        GlobalVariables.g_LangManager.GetGridContext(result, ref result);
                                        confitParamValue2 = result;
                                        //可编辑性
                                        string controlType2 = item2["控件类型"].ToString();
                                        //内容
                                        string content2 = item2["内容"].ToString();
                                        //编辑类型
                                        int controlNum = int.Parse(controlType2);
                                        //参数对应轴数
                                        string axis2 = item2["轴数"].ToString();
                                        int axisnum2 = int.Parse(axis2);
                                        if (type2 == "10" && configName2 == configName && confitParam2 == confitParam1 && level2 == "2" && axisnum2 == i)
                                        {
                                            // The control type picks the kind of cell: 1 is a text
                                            // cell holding the value, 2 a combo box, 3 a check box
                                            // and 4 a button. 0 and any other number add no cell.
                                            switch (controlNum)
                                            {
                                                case 0:
                                                    //LTC选项值
                                                    break;
                                                case 1:
                                                    //LTC文本框
                                                    DataGridViewTextBoxCell cell4 = new DataGridViewTextBoxCell();
                                                    cell4.Value = confitParamValue2;
                                                    rows.Cells.Add(cell4);
                                                    break;
                                                case 2:
                                                    //LTC选项框
                                                    DataGridViewComboBoxCell cell3 = new DataGridViewComboBoxCell();
                                                    // 内容 lists the combo options separated by ";": "A;B"
                                                    // gives two items, and an empty 内容 gives one empty
                                                    // item. Both the options and the stored value are
                                                    // translated, so they are compared in translated
                                                    // form.
                                                    string[] options = content2.Split(';');
                                                    cell3.Value = confitParamValue2;

                                                    int len = options.Count();
                                                    for (int j = 0; j < len; j++)
                                                    {
                                                        result = options[j];
                                                        GlobalVariables.g_LangManager.GetGridContext(result, ref result);
                                                        options[j] = result;
                                                        cell3.Items.Add(options[j]);
                                                    }
                                                    rows.Cells.Add(cell3);
                                                    break;
                                                case 3:
                                                    //LTC复选框
                                                    DataGridViewCheckBoxCell cell5 = new DataGridViewCheckBoxCell();
                                                    // Any value other than "0" checks the box.
                                                    // writeTable later stores the box's state back as
                                                    // "1" or "0".
                                                    cell5.Value = true;
                                                    if (confitParamValue2 == "0")
                                                    {
                                                        cell5.Value = false;
                                                    }
                                                    rows.Cells.Add(cell5);
                                                    break;
                                                case 4:
                                                    //LTC按钮框
                                                    DataGridViewButtonCell cell6 = new DataGridViewButtonCell();
                                                    rows.Cells.Add(cell6);
                                                    break;
                                            }
                                        }
                                    }
                                }
                                // The finished child row goes into the group row's Rows
                                // collection, not directly into dgv. It is added even when the
                                // latch scan produced no cells.
                                row.Rows.Add(rows);
                            }
                        }
                        // The group row is added to the grid only after all of its children have
                        // been collected.
                        dgv.Rows.Add(row);
                    }

                    //一级配置项
                    if (type == "10" && level == "1" && axis == "1")
                    {
                        //配置名称行
                        CollapseDataGridViewRow row = new CollapseDataGridViewRow();
                        // Level 1 with 轴数 "1" is a standalone item row. Its latch cells come from
                        // the level-1 rows with the same name and item, one scan per latch, using
                        // the same control types as the child rows.
                        row.IsCollapse = false;
                        DataGridViewTextBoxCell cell0 = new DataGridViewTextBoxCell();
                        cell0.Value = confitParam;
                        System.Drawing.Font font = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | System.Drawing.FontStyle.Bold);
                        cell0.Style.Font = font;
                        row.Cells.Add(cell0);
                        // Only the label cell is read-only here, so this row's latch cells stay
                        // editable, unlike the group header row, which is read-only as a whole.
                        cell0.ReadOnly = true;


                        //添加LTC列
                        for (int i = 1; i <= num; i++)
                        {
                            foreach (DataRow item1 in m_table.Rows)
                            {
                                //配置类型
                                string type1 = item1["配置类型"].ToString();
                                //配置名称
                                string configName1 = item1["配置名称"].ToString();
                                result = configName1;
                                GlobalVariables.g_LangManager.GetGridContext(result, ref result);
                                configName1 = result;
                                //配置项
                                string confitParam1 = item1["配置项"].ToString();
                                result = confitParam1;
                                GlobalVariables.g_LangManager.GetGridContext(result, ref result);
                                confitParam1 = result;
                                //级别
                                string level1 = item1["级别"].ToString();
                                //配置值
                                string confitParamValue1 = item1["配置值"].ToString();
                                result = confitParamValue1;
                                GlobalVariables.g_LangManager.GetGridContext(result, ref result);
                                confitParamValue1 = result;
                                //可编辑性
                                string controlType1 = item1["控件类型"].ToString();
                                //内容
                                string content1 = item1["内容"].ToString();
                                //编辑类型
                                int controlNum = int.Parse(controlType1);
                                //参数对应轴数
                                string axis1 = item1["轴数"].ToString();
                                int axisnum = int.Parse(axis1);
                                // Matches on translated name and item, level 1 and 轴数 i. For i = 1
                                // the table row that created this item row matches itself and
                                // supplies the first latch cell.
                                if (type1 == "10" && configName1 == configName && confitParam1 == confitParam && level1 == "1" && axisnum == i)
                                {
                                    switch (controlNum)
                                    {
                                        case 0:
                                            //LTC选项值
                                            break;
                                        case 1:
                                            //LTC文本框
                                            DataGridViewTextBoxCell cell4 = new DataGridViewTextBoxCell();
                                            cell4.Value = confitParamValue1;
                                            row.Cells.Add(cell4);
                                            break;
                                        case 2:
                                            //LTC选项框
                                            DataGridViewComboBoxCell cell3 = new DataGridViewComboBoxCell();
                                            string[] options = content1.Split(';');
                                            cell3.Value = confitParamValue1;

                                            int len = options.Count();
                                            for (int j = 0; j < len; j++)
                                            {
                                                result = options[j];
                                                GlobalVariables.g_LangManager.GetGridContext(result, ref result);
                                                options[j] = result;
                                                cell3.Items.Add(options[j]);
                                            }
                                            row.Cells.Add(cell3);
                                            break;
                                        case 3:
                                            //LTC复选框
                                            DataGridViewCheckBoxCell cell5 = new DataGridViewCheckBoxCell();
                                            cell5.Value = true;
                                            if (confitParamValue1 == "0")
                                            {
                                                cell5.Value = false;
                                            }
                                            row.Cells.Add(cell5);
                                            break;
                                        case 4:
                                            //LTC按钮框
                                            DataGridViewButtonCell cell6 = new DataGridViewButtonCell();
                                            row.Cells.Add(cell6);
                                            break;
                                    }
                                }
                            }
                        }
                        dgv.Rows.Add(row);
                    }
                }
            }
        }

        /// <summary>
        /// 参数表格配置值改变事件
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void highSpeedLatchDgv_CellValueChanged(object sender, DataGridViewCellEventArgs e)
        {

            //参数值
            try
            {
                // Value.ToString throws on an empty cell. The catch turns that, and any failed
                // conversion below, into the same message box, and the table is not written.
                string paramValue = highSpeedLatchDgv.Rows[e.RowIndex].Cells[e.ColumnIndex].Value.ToString();
                //获取配置项
                string configTitle = highSpeedLatchDgv.Rows[e.RowIndex].Cells[0].Value.ToString();
                //配置值类型
                Type cs = highSpeedLatchDgv.Rows[e.RowIndex].Cells[e.ColumnIndex].GetType();

                // Only text cells are checked: the value must parse as an unsigned 32-bit number.
                // "12" passes, while "-1", "1.5" and "5000000000" throw and reach the message box.
                // Combo and check box values are written unchecked.
                if (cs == typeof(DataGridViewTextBoxCell))
                {

                    // The converted number is not kept. The call serves only to throw on bad
                    // input, and the original text is what gets stored.
                    Convert.ToUInt32(paramValue);
                }
                //配置方式
                string group = "10";
                //写入表格
                writeTable(e.ColumnIndex, configTitle, paramValue, group);
            }
            catch
            {
                // After a failed check the grid keeps the typed text while m_table keeps its old
                // value, and the two stay different until the cell is edited again.
                string msg = "参数输入错误";
                string caption = "提示";
                GlobalVariables.g_LangManager.GetPromptContext(msg, ref msg);
                GlobalVariables.g_LangManager.GetPromptContext(caption, ref caption);

                MessageBox.Show(msg, caption);
            }
        }

        /// <summary>
        /// 把表格中属性参数写入到数据表中
        /// </summary>
        /// <param name="index"></param>
        /// <param name="title"></param>
        /// <param name="value"></param>
        /// <param name="group"></param>
        private void writeTable(int index, string title, string value, string group)
        {
            // Updates every m_table row whose 配置类型 equals group, whose 轴数 equals the grid column
            // index and whose translated 配置项 equals title. The group name plays no part in the
            // match, so an item name used in two groups is written in both. m_table is the table
            // object held in mainForm.m_tableList, so later reads of that table see the change.
            string result = "";
            if (m_table.Rows.Count > 0)
            {

                //写入值到表格
                foreach (DataRow item in m_table.Rows)
                {
                    //配置方式
                    string type = item["配置类型"].ToString();
                    //配置名称
                    string configName = item["配置名称"].ToString();
                    result = configName;
                    GlobalVariables.g_LangManager.GetGridContext(result, ref result);
                    configName = result;
                    //配置项
                    string confitParamName = item["配置项"].ToString();
                    result = confitParamName;
                    GlobalVariables.g_LangManager.GetGridContext(result, ref result);
                    confitParamName = result;
                    //配置值
                    string confitParamValue = item["配置值"].ToString();
                    result = confitParamValue;
                    GlobalVariables.g_LangManager.GetGridContext(result, ref result);
                    confitParamValue = result;
                    //内容
                    string content = item["内容"].ToString();
                    //参数对应轴数
                    string axis = item["轴数"].ToString();
                    // 轴数 is parsed for every row here too, and a non-integer entry throws out of
                    // this method into the caller's catch.
                    int axisnum = int.Parse(axis);
                    if (type == group && axisnum == index && title == confitParamName)
                    {
                        // Check box cells report "True" or "False". These are stored as "1" and
                        // "0", the form that the grid builder and config_Click read back.
                        if (value == "False")
                        {
                            value = "0";
                        }
                        if (value == "True")
                        {
                            value = "1";
                        }
                        result = value;
                        // Before storing, the display text passes through GetGridStrName, which
                        // writes its result back through the ref argument.
                        GlobalVariables.g_LangManager.GetGridStrName(result, ref result);
                        value = result;
                        item["配置值"] = value;
                    }
                }
            }
        }

        #endregion

        #region 功能配置
        /// <summary>
        /// 功能配置 配置高速锁存参数
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void config_Click(object sender, EventArgs e)
        {
            // −1 means no card is selected; all four card handlers in this control return at once
            // on it.
            if (m_cardNo == -1)
            {
                return;
            }
            //当前运动控制器卡号
            ushort cardnum = (ushort)m_cardNo;
            // Gathers the settings into per-latch arrays, with slot num − 1 for latch num, reading
            // raw untranslated table values, and only then calls the card. The source comes from
            // the status grid alone; this handler doesn't read the table's 高速锁存源选择 entry.
            int num = 0;
            string param = "";
            //锁存器值
            ushort[] mode = new ushort[m_ltcNum];
            //锁存方式
            ushort[] latchMode = new ushort[m_ltcNum];
            //锁存源
            ushort[] Src = new ushort[m_totalAxisNum];
            //反向电平线
            ushort[] otLevel = new ushort[m_ltcNum];
            //反向电平使能
            ushort[] otEn = new ushort[m_ltcNum];
            //停止电平
            int[] stopTime = new int[m_ltcNum];
            //初始化获取相关参数值
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                // Source per axis: 指令位置 gives 0, 反馈位置 gives 1, and any other text leaves 0.
                param = searchStatusDgv.Rows[i].Cells[1].Value.ToString();
                if (param == "指令位置")
                {
                    Src[i] = 0;
                }
                if (param == "反馈位置")
                {
                    Src[i] = 1;
                }
            }
            //配置参数
            for (num = 1; num <= m_ltcNum; num++)
            {
                // The table is scanned once per latch, and each match fills slot num − 1, so latch
                // 1 fills index 0.
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow item in m_table.Rows)
                    {
                        //配置方式
                        string type = item["配置类型"].ToString();
                        //功能配置名称
                        string configName = item["配置名称"].ToString();
                        //配置项
                        string confitParamName = item["配置项"].ToString();
                        //配置值
                        string confitParamValue = item["配置值"].ToString();
                        //内容
                        string content = item["内容"].ToString();
                        //参数对应轴数
                        string axis = item["轴数"].ToString();
                        int axisnum = int.Parse(axis);
                        // Raw values are compared here, so the table must hold the untranslated
                        // labels. A value matching neither label leaves the slot at 0, the same
                        // result as 单次锁存.
                        if (type == "10" && configName == "高速锁存参数" && confitParamName == "高速锁存模式" && axisnum == num)
                        {
                            if (confitParamValue == "单次锁存")
                            {
                                latchMode[num - 1] = 0;
                            }
                            //连续锁存在卡中为多次
                            if (confitParamValue == "连续锁存")
                            {
                                // Continuous latching goes to the card as mode 2. workTimer_Tick
                                // treats a 2 in the first value read back from get_latch_mode as
                                // the case that lists every stored value.
                                latchMode[num - 1] = 2;
                            }
                        }
                        //锁存触发边沿
                        if (type == "10" && configName == "高速锁存参数" && confitParamName == "高速锁存触发边沿" && axisnum == num)
                        {
                            if (confitParamValue == "下降沿")
                            {
                                mode[num - 1] = 0;
                            }
                            if (confitParamValue == "上升沿")
                            {
                                mode[num - 1] = 1;
                            }
                        }
                       
                        //反向输出状态使能
                        if (type == "10" && configName == "高速锁存参数" && confitParamName == "反向输出状态使能" && axisnum == num)
                        {
                            if (confitParamValue == "0")
                            {
                                otEn[num - 1] = 0;
                            }
                            if (confitParamValue == "1")
                            {
                                otEn[num - 1] = 1;
                            }
                        }
                        //反向输出口
                        if (type == "10" && configName == "高速锁存参数" && confitParamName == "反向输出口" && axisnum == num )
                        {
                            try
                            {
                                // Convert.ToUInt16 rejects text, negatives and values above 65535.
                                // On failure the handler shows the item name with the message and
                                // returns before any card call, because all card calls come after
                                // the loops.
                                otLevel[num - 1] = Convert.ToUInt16(confitParamValue);
                            }
                            catch
                            {
                                string msg = "参数输入错误";
                                string caption = "提示";
                                GlobalVariables.g_LangManager.GetPromptContext(msg, ref msg);
                                GlobalVariables.g_LangManager.GetPromptContext(caption, ref caption);
                                MessageBox.Show(confitParamName + msg, caption);
                                return;
                            }
                        }
                        //停止时间
                        if (type == "10" && configName == "高速锁存参数" && confitParamName == "停止时间" && axisnum == num)
                        {
                            try
                            {
                                // A non-integer or empty stop time stops the handler the same way,
                                // before the card is touched.
                                stopTime[num - 1] = Convert.ToInt32(confitParamValue);
                            }
                            catch
                            {
                                string msg = "参数输入错误";
                                string caption = "提示";
                                GlobalVariables.g_LangManager.GetPromptContext(msg, ref msg);
                                GlobalVariables.g_LangManager.GetPromptContext(caption, ref caption);
                                MessageBox.Show(confitParamName + msg, caption);
                                return;
                            }
                        }
                    }
                }
            }

            //卡类型DMC3410/DMC5410
            if (m_cardType == "DMC3410" || m_cardType == "DMC5410")
            {
                // With simultaneous latching, each axis gets its edge, mode and source, and its
                // flag is cleared. Arrays sized by m_ltcNum are indexed by axis here, so this path
                // needs m_ltcNum to be at least m_totalAxisNum.
                if (AllCheckBox.Checked)
                {
                    for (int i = 0; i < m_totalAxisNum; i++)
                    {
                        ushort axis = (ushort)i;
                        CardFunction.m_LTDMC.set_ltc_mode(cardnum, axis, mode[axis], 0, 0);
                        CardFunction.m_LTDMC.set_latch_mode(cardnum, axis, latchMode[axis], Src[axis], 0);
                        CardFunction.m_LTDMC.reset_latch_flag(cardnum, axis);
                    }
                    // Runs after the loop, so it replaces axis 0's mode with 1 and uses axis 0's
                    // source, while the other axes keep their per-axis settings.
                    CardFunction.m_LTDMC.set_latch_mode(cardnum, 0, 1, Src[0], 0);
                    
                }
                else
                {
                    // Per-axis setup: edge, latch mode and source, then a flag reset, then the
                    // stop time from the axis's slot. SetLtcOutMode is sent only on the other
                    // model path below.
                    for (int i = 0; i < m_totalAxisNum; i++)
                    {
                        ushort source = 4;
                        ushort lMode = 0;
                        ushort oEn = 1;
                        ushort axis = (ushort)i;
                        CardFunction.m_LTDMC.set_ltc_mode(cardnum, axis, mode[axis], 0,0);
                        CardFunction.m_LTDMC.set_latch_mode(cardnum, axis, latchMode[axis],Src[axis],0);
                        CardFunction.m_LTDMC.get_latch_mode(cardnum, axis, ref source,ref lMode,ref oEn);
                        CardFunction.m_LTDMC.reset_latch_flag(cardnum, axis);
                        CardFunction.m_LTDMC.set_latch_stop_time(cardnum, axis, stopTime[axis]);
                        CardFunction.m_LTDMC.get_latch_mode(cardnum, axis,ref source,ref lMode,ref oEn);

                    }
                    
                }
            }
            //其他卡类型
            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
            {
                // Each latch drives four consecutive axes starting at i × (m_totalAxisNum / 2).
                // With 8 axes, latch 0 covers axes 0–3 and latch 1 covers 4–7; with the default of
                // 2 the blocks are 0–3 and 1–4.
                int axnum = m_totalAxisNum / 2;
                for (int i = 0; i < m_ltcNum; i++)
                {
                    for (int j = 0; j < 4; j++)
                    {
                        ushort axis = (ushort)(i * axnum + j);
                        CardFunction.m_LTDMC.SetLtcOutMode(cardnum, axis, otEn[i], otLevel[i]);
                        CardFunction.m_LTDMC.set_ltc_mode(cardnum, axis, mode[i],0,0);
                        CardFunction.m_LTDMC.reset_latch_flag(cardnum, axis);
                        // Order per axis: output mode, edge, flag reset, latch mode, then stop
                        // time. Src is indexed by latch here, so it takes the source chosen in
                        // status row i.
                        CardFunction.m_LTDMC.set_latch_mode(cardnum, axis, latchMode[i], Src[i], 0);
                        CardFunction.m_LTDMC.set_latch_stop_time(cardnum, axis, stopTime[i]);
                    }
                }
            }
        }






        #endregion

        #region 状态监控
        /// <summary>
        /// 单元格进入事件
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void highSpeedLatchDgv_CellEnter(object sender, DataGridViewCellEventArgs e)
        {
            DataGridView dgv = (DataGridView)sender;
            // Sending F4 to a combo cell opens its drop-down list as soon as the cell is entered,
            // without a second click.
            if (dgv.Rows[e.RowIndex].Cells[e.ColumnIndex] is DataGridViewComboBoxCell)
            {
                SendKeys.Send("{F4}");
            }
        }

        /// <summary>
        /// 单元格进入事件
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void searchStatusDgv_CellEnter(object sender, DataGridViewCellEventArgs e)
        {
            DataGridView dgv = (DataGridView)sender;
            // Same as the parameter grid, for the source combo boxes in column 1 of the status
            // grid.
            if (dgv.Rows[e.RowIndex].Cells[e.ColumnIndex] is DataGridViewComboBoxCell)
            {
                SendKeys.Send("{F4}");
            }
        }

        /// <summary>
        /// 监控定时器100ms
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void workTimer_Tick(object sender, EventArgs e)
        {
            if (m_cardNo == -1)
            {
                return;
            }
            ushort cardnum = (ushort)m_cardNo;
            int num = 0;
            string param = "";
            //源选择
            ushort[] Src = new ushort[m_totalAxisNum];
            //锁存后缓冲区锁存个数
            int[] searchIndex = new int[m_totalAxisNum];
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                // The source starts from the status grid, 0 or 1 as in config_Click.
                param = searchStatusDgv.Rows[i].Cells[1].Value.ToString();
                if (param == "指令位置")
                {
                    Src[i] = 0;
                }
                if (param == "反馈位置")
                {
                    Src[i] = 1;
                }
            }
            //配置参数
            for (num = 1; num <= m_ltcNum; num++)
            {
                // The table's 高速锁存源选择 entry for latch num, if it holds a known label, then
                // overrides slot num − 1: 0 for 指令位置 and 2 for 反馈位置. Only 0 is tested further
                // down, so 1 and 2 both pick the encoder.
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow item in m_table.Rows)
                    {
                        //配置方式
                        string type = item["配置类型"].ToString();
                        //功能配置名称
                        string configName = item["配置名称"].ToString();
                        //配置项
                        string confitParamName = item["配置项"].ToString();
                        //配置值
                        string confitParamValue = item["配置值"].ToString();
                        //内容
                        string content = item["内容"].ToString();
                        //参数对应轴数
                        string axis = item["轴数"].ToString();
                        int axisnum = int.Parse(axis);
                        if (type == "10" && configName == "高速锁存参数" && confitParamName == "高速锁存源选择" && axisnum == num)
                        {
                            if (confitParamValue == "指令位置")
                            {
                                Src[num - 1] = 0;
                            }
                            if (confitParamValue == "反馈位置")
                            {
                                Src[num - 1] = 2;
                            }
                        }                      
                    }
                }
            }

            //锁存取值
            short latched = 0;
            // These are declared outside the axis loop. For a card type in neither list, mode and
            // latched stay 0, and each axis is read as a single value.
            int searchVal = 0;
            int latchedList = 0;
            ushort mode = 0;
            ushort source = 0;
            ushort outEn = 0;
            string latchedStr = "";
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                ushort axis = (ushort)i;
                //卡类型DMC3410/DMC5410
                if (m_cardType == "DMC3410" || m_cardType == "DMC5410")
                {
                    CardFunction.m_LTDMC.get_latch_flag(cardnum, axis);
                    CardFunction.m_LTDMC.get_latch_mode(cardnum, axis, ref mode, ref source, ref outEn);
                    //已锁存个数
                    latched = CardFunction.m_LTDMC.get_latch_flag_extern(cardnum, axis);
                    m_latched[i].Text = latched.ToString();
                }

                //其他卡类型
                if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                {
                    CardFunction.m_LTDMC.get_latch_flag(cardnum, axis);
                    CardFunction.m_LTDMC.get_latch_mode(cardnum, axis, ref mode, ref source, ref outEn);
                    //已锁存个数
                    latched = CardFunction.m_LTDMC.get_latch_flag_extern(cardnum, axis);
                    // On the other models the count goes to box i / 4: axes 0–3 share box 0 and
                    // axes 4–7 box 1. The last axis of each block written in a tick is the one
                    // left showing.
                    m_latched[i / 4].Text = latched.ToString();
                }

                latchedStr = "";
                // Mode 2 lists the stored values by index with a trailing comma, so a count of 3
                // gives "v0,v1,v2,", and a count of zero or less gives an empty string. Any other
                // mode shows the single latched value.
                if (mode == 2)
                {
                    for (int j = 0; j < latched; j++)
                    {
                        latchedList = CardFunction.m_LTDMC.get_latch_value_extern(cardnum, axis, (ushort)j);
                        latchedStr = latchedStr + latchedList.ToString() + ",";
                    }
                }
                else
                {
                    latchedList = CardFunction.m_LTDMC.get_latch_value(cardnum, axis);
                    latchedStr = latchedList.ToString();
                }
                searchStatusDgv.Rows[i].Cells[4].Value = latchedStr;
                // Src is indexed by axis here, even though the table override filled it by latch.
                // 0 reads the command position and any other value reads the encoder.
                if (Src[axis] == 0)
                {
                    searchVal = CardFunction.m_LTDMC.get_position(cardnum, axis);
                }
                else
                {
                    searchVal = CardFunction.m_LTDMC.get_encoder(cardnum, axis);
                }
                searchStatusDgv.Rows[i].Cells[2].Value = searchVal.ToString();
                
            }
        }





        #endregion

        /// <summary>
        /// 复位清空锁存器值
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void reset_Click(object sender, EventArgs e)
        {
            if (m_cardNo == -1)
            {
                return;
            }
            //当前运动控制器卡号
            ushort cardnum = (ushort)m_cardNo;
            // Reads and checks the same settings as config_Click, so a non-numeric 反向输出口 or 停止时间
            // stops the reset with the same message. The card calls below take only the card
            // number and the axis.
            int num = 0;
            string param = "";
            //锁存器值
            ushort[] mode = new ushort[m_ltcNum];
            //锁存方式
            ushort[] latchMode = new ushort[m_ltcNum];
            //锁存源
            ushort[] Src = new ushort[m_totalAxisNum];
            //反向电平线
            ushort[] otLevel = new ushort[m_ltcNum];
            //反向电平使能
            ushort[] otEn = new ushort[m_ltcNum];
            //停止电平
            int[] stopTime = new int[m_ltcNum];
            //初始化获取相关参数值
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                param = searchStatusDgv.Rows[i].Cells[1].Value.ToString();
                if (param == "指令位置")
                {
                    Src[i] = 0;
                }
                if (param == "反馈位置")
                {
                    Src[i] = 1;
                }
            }
            //配置参数
            for (num = 1; num <= m_ltcNum; num++)
            {
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow item in m_table.Rows)
                    {
                        //配置方式
                        string type = item["配置类型"].ToString();
                        //功能配置名称
                        string configName = item["配置名称"].ToString();
                        //配置项
                        string confitParamName = item["配置项"].ToString();
                        //配置值
                        string confitParamValue = item["配置值"].ToString();
                        //内容
                        string content = item["内容"].ToString();
                        //参数对应轴数
                        string axis = item["轴数"].ToString();
                        int axisnum = int.Parse(axis);
                        if (type == "10" && configName == "高速锁存参数" && confitParamName == "高速锁存模式" && axisnum == num)
                        {
                            if (confitParamValue == "单次锁存")
                            {
                                latchMode[num - 1] = 0;
                            }
                            //连续锁存在卡中为多次
                            if (confitParamValue == "连续锁存")
                            {
                                latchMode[num - 1] = 2;
                            }
                        }
                        //锁存触发边沿
                        if (type == "10" && configName == "高速锁存参数" && confitParamName == "高速锁存触发边沿" && axisnum == num)
                        {
                            if (confitParamValue == "下降沿")
                            {
                                mode[num - 1] = 0;
                            }
                            if (confitParamValue == "上升沿")
                            {
                                mode[num - 1] = 1;
                            }
                        }
                        //高速锁存源选择
                        if (type == "10" && configName == "高速锁存参数" && confitParamName == "高速锁存源选择" && axisnum == num)
                        {
                            if (confitParamValue == "指令位置")
                            {
                                Src[num - 1] = 0;
                            }
                            if (confitParamValue == "反馈位置")
                            {
                                Src[num - 1] = 2;
                            }
                        }
                        //反向输出状态使能
                        if (type == "10" && configName == "高速锁存参数" && confitParamName == "反向输出状态使能" && axisnum == num)
                        {
                            if (confitParamValue == "0")
                            {
                                otEn[num - 1] = 0;
                            }
                            if (confitParamValue == "1")
                            {
                                otEn[num - 1] = 1;
                            }
                        }
                        //反向输出口
                        if (type == "10" && configName == "高速锁存参数" && confitParamName == "反向输出口" && axisnum == num )
                        {
                            try
                            {
                                otLevel[num - 1] = Convert.ToUInt16(confitParamValue);
                            }
                            catch
                            {
                                string msg = "参数输入错误";
                                string caption = "提示";
                                GlobalVariables.g_LangManager.GetPromptContext(msg, ref msg);
                                GlobalVariables.g_LangManager.GetPromptContext(caption, ref caption);
                                MessageBox.Show(confitParamName + msg, caption);
                                return;
                            }
                        }
                        //停止时间
                        if (type == "10" && configName == "高速锁存参数" && confitParamName == "停止时间" && axisnum == num)
                        {
                            try
                            {
                                stopTime[num - 1] = Convert.ToInt32(confitParamValue);
                            }
                            catch
                            {
                                string msg = "参数输入错误";
                                string caption = "提示";
                                GlobalVariables.g_LangManager.GetPromptContext(msg, ref msg);
                                GlobalVariables.g_LangManager.GetPromptContext(caption, ref caption);
                                MessageBox.Show(confitParamName + msg, caption);
                                return;
                            }
                        }
                    }
                }
            }

            //卡类型DMC3410/DMC5410
            if (m_cardType == "DMC3410" || m_cardType == "DMC5410")
            {
                // Clears the latch flag of every axis, with the same call for both model groups. A
                // card type in neither list gets no call.
                for (int i = 0; i < m_totalAxisNum; i++)
                {
                    ushort axis = (ushort)i;
                    CardFunction.m_LTDMC.reset_latch_flag(cardnum, axis);
                }
            }
            //其他卡类型
            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
            {
                for (int i = 0; i < m_totalAxisNum; i++)
                {
                    ushort axis = (ushort)i;
                    CardFunction.m_LTDMC.reset_latch_flag(cardnum, axis);
                }
            }
        }

        /// <summary>
        /// 表格界面绘图
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void searchStatusDgv_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            //设置非当前行行首头不填充颜色
            if (e.RowIndex >= 0 && e.ColumnIndex == -1)
            {
                // Row header cells (column −1) are painted with every part except
                // ContentBackground, and Handled stops the default painting from drawing them
                // again.
                e.Paint(e.CellBounds, DataGridViewPaintParts.Background | DataGridViewPaintParts.Border | DataGridViewPaintParts.ContentForeground | DataGridViewPaintParts.ErrorIcon | DataGridViewPaintParts.Focus | DataGridViewPaintParts.SelectionBackground);
                e.Handled = true;
            }
            //当前单元格填充
            if (searchStatusDgv.CurrentCell != null && searchStatusDgv.CurrentCell.ColumnIndex >= 0)
            {
                // This tests the current cell, not the cell being painted. While the current cell
                // is read-only, every cell painted uses a white selection with black text, so
                // selecting a read-only cell shows no highlight. An editable current cell restores
                // only the grid's default selection back colour.
                if (searchStatusDgv.CurrentCell.ReadOnly == true)
                {
                    e.CellStyle.SelectionBackColor = Color.White;
                    e.CellStyle.SelectionForeColor = Color.Black;
                }
                else
                {
                    e.CellStyle.SelectionBackColor = searchStatusDgv.DefaultCellStyle.SelectionBackColor;
                }
            }
        }

        /// <summary>
        /// 帮助按钮
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void helpBtn_Click(object sender, EventArgs e)
        {
            string file = "motionHelp.chm";
            // Opens motionHelp.chm through its keyword index at the entry for this page; the file
            // is named without a folder.
            Help.ShowHelp(this, file, HelpNavigator.KeywordIndex, "辅助功能-高速锁存");
        }

        /// <summary>
        /// 查找驱动器位置
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void search_Click(object sender, EventArgs e)
        {
            //当前运动控制器卡号
            if (m_cardNo == -1)
            {
                return;
            }
            ushort cardnum = (ushort)m_cardNo;
            int num = 0;
            string param = "";
            ushort[] Src = new ushort[m_totalAxisNum];
            int[] searchIndex = new int[m_totalAxisNum];
            // Every index box must parse as an int before any card read. The first failure shows a
            // message and returns, so no row is updated.
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                try
                {
                    searchIndex[i] = int.Parse(m_searchIndex[i].Text);
                }
                catch
                {
                    string result = "参数输入错误";
                    string caption = "提示";
                    GlobalVariables.g_LangManager.GetPromptContext(result, ref result);
                    GlobalVariables.g_LangManager.GetPromptContext(caption, ref caption);

                    MessageBox.Show(result, caption);
                    return;
                }
                
            }

            for (int i = 0; i < m_totalAxisNum; i++)
            {
                param = searchStatusDgv.Rows[i].Cells[1].Value.ToString();
                if (param == "指令位置")
                {
                    Src[i] = 0;
                }
                if (param == "反馈位置")
                {
                    Src[i] = 1;
                }
            }
            for (num = 1; num <= m_ltcNum; num++)
            {
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow item in m_table.Rows)
                    {
                        //配置方式
                        string type = item["配置类型"].ToString();
                        //功能配置名称
                        string configName = item["配置名称"].ToString();
                        //配置项
                        string confitParamName = item["配置项"].ToString();
                        //配置值
                        string confitParamValue = item["配置值"].ToString();
                        //内容
                        string content = item["内容"].ToString();
                        //参数对应轴数
                        string axis = item["轴数"].ToString();
                        int axisnum = int.Parse(axis);

                        //高速锁存源选择
                        if (type == "10" && configName == "高速锁存参数" && confitParamName == "高速锁存源选择" && axisnum == num)
                        {
                            if (confitParamValue == "指令位置")
                            {
                                Src[num - 1] = 0;
                            }
                            if (confitParamValue == "反馈位置")
                            {
                                Src[num - 1] = 2;
                            }
                        }
                    }
                }
            }

            //锁存取值
            int searchVal = 0;

            //支持的卡类型
            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC3410" || m_cardType == "DMC5410" ||m_cardType == "DMC5801" || m_cardType == "DMC5401")
            {
                //获取已锁存数
                for (int i = 0; i < m_totalAxisNum; i++)
                {
                    ushort axis = (ushort)i;
                    searchVal = searchIndex[i];
                    // The number of values stored for the axis, used as the upper bound for the
                    // index.
                    short latched = CardFunction.m_LTDMC.get_latch_flag_extern(cardnum, axis);
                    // A negative index becomes 0 and the box is reset to "0", so −4 reads entry 0.
                    if (searchVal < 0)
                    {
                        searchVal = 0;
                        m_searchIndex[i].Text = "0";
                        searchIndex[i] = 0;
                    }
                    // Indices at or beyond the stored count are pulled back to the last one and
                    // written back to the box; for example, a count of 3 and an index of 5 give 2.
                    // With a count of zero or less, no upper limit is applied.
                    if (searchVal >= latched && latched > 0)
                    {
                        searchVal = latched - 1;
                        m_searchIndex[i].Text = searchVal.ToString();
                        searchIndex[i] = searchVal;
                    }
                    // After clamping the index is not negative. With a count of zero or less it
                    // stays as typed, and the ushort cast wraps anything above 65535, turning
                    // 70000 into 4464.
                    searchVal = CardFunction.m_LTDMC.get_latch_value_extern(cardnum, axis, (ushort)(searchVal));
                    // Only the listed model types reach this line; for any other type, column 3
                    // keeps its previous text.
                    searchStatusDgv.Rows[i].Cells[3].Value = searchVal.ToString();
                }
            }


        }
    }
}
