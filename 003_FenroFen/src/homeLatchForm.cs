/*
 * Lets an operator configure and watch the home-latch feature of one motion card's axes. On Load
 * it builds an editable parameter grid and a read-only five-row status grid from the shared
 * DataTable m_table, then polls the card every 10 ms through workTimer. Editing a parameter cell
 * writes the value back into m_table through writeTable. The buttons do not read the grid: each
 * re-scans m_table rows by type, item and "轴数" value to find the selected axes and their settings,
 * then calls CardFunction.m_LTDMC, m_2410C or m_5480 according to m_cardType. A "轴数" value k shows
 * in grid column k (header "#" k-1) and drives card axis k-1, and an m_cardNo of -1 makes every
 * card-facing handler return without touching the card.
 */
using System;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace FenroFen
{
    public partial class homeLatchForm : UserControl
    {
        /// <summary>
        /// Axis count for the timer, the first four status rows and the button loops that send
        /// commands. The grids take their own column count from the table's type "0" row, so if
        /// this is larger than that count the timer's Cells[i] lookups go past the last column. The
        /// stop, reset, origin and start handlers size their arrays at 32, so this must stay at or
        /// below 32.
        /// </summary>
        public int m_totalAxisNum = 2;
        /// <summary>
        /// Card number passed to every CardFunction call after a cast to ushort; -1 means no card,
        /// and every handler that talks to the card returns early on it.
        /// </summary>
        public int m_cardNo;
        /// <summary>
        /// Compared against literal model strings to pick the API object. A value matching no
        /// branch makes the buttons skip all card calls and leaves the timer's readings at their
        /// zero defaults.
        /// </summary>
        public string m_cardType;
        public int m_comNum = 256;
        /// <summary>
        /// Step counter for the "moving" dots animation in status row 5; kept between ticks and
        /// shared by all axes.
        /// </summary>
        private int m_statusIndex;

        /// <summary>
        /// Field initializer, so it captures whichever table mainForm.m_curindex selects when this
        /// control is constructed. The DataRows belong to that shared table, so edits made by
        /// writeTable are seen by any other reader of mainForm.m_tableList.
        /// </summary>
        private DataTable m_table = mainForm.m_tableList[mainForm.m_curindex];

        public homeLatchForm()
        {
            InitializeComponent();
            
            
        }

        /// <summary>
        /// Builds both grids before enabling the timer. workTimer_Tick reads status rows 0 and 1 at
        /// fixed indexes, so the status grid must be filled before the first tick.
        /// </summary>
        private void homeLatchForm_Load(object sender, EventArgs e)
        {
            creatHomeLatchDgv(HomeLatchDgv);
            creathomeLatchStatusDgv(homeLatchStatusDgv);
            // Runs after both grids already have their columns and rows.
            GlobalVariables.openGrid(HomeLatchDgv);
            // WinForms timer ticks are dispatched on the UI thread, so none can run before Load
            // returns. By then the interval is already 10 ms and both grids are built.
            workTimer.Enabled = true;
            workTimer.Interval = 10;
            // Runs last so the button captions set by the designer are replaced with translated
            // text.
            setString();
        }

        /// <summary>
        /// Replaces the Text of each direct child control with its GetControlContext lookup. Grid
        /// headers and cells are not covered here; they are translated while the grids are built.
        /// </summary>
        private void setString()
        {
            string text = this.Text;
            foreach (Control con in this.Controls)
            {
                // The initial this.Text value is overwritten on the first pass, so only child
                // texts are looked up.
                text = con.Text;
                GlobalVariables.g_LangManager.GetControlContext(text, ref text);
                con.Text = text;
            }
        }

        /// <summary>
        /// Builds the parameter grid in three passes over m_table. The first pass creates the label
        /// column plus one column per axis from the type "0" row. The second adds all type "5"
        /// groups, and the third adds all type "9" groups, so type "5" groups always appear above
        /// type "9" groups, each set in table order. Once any group is built, the inner scans call
        /// int.Parse on every row's "轴数" and "控件类型", so a non-integer value anywhere in the table
        /// throws a FormatException out of Load.
        /// </summary>
        private void creatHomeLatchDgv(DataGridView dgv)
        {
            // Fallback when the table has no type "0" row: the grid still gets two axis columns.
            int totalAxisNum = 2;
            string text = this.Text;
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow dr in m_table.Rows)
                {
                    string settingType = dr["配置类型"].ToString();
                    if (settingType == "0")//表示运动轴数目设置
                    {
                        string rows = dr["轴数"].ToString();
                        // Throws on non-integer text. Values below 2 are raised to 2, so "1" gives
                        // two columns, while "4" gives four.
                        totalAxisNum = int.Parse(rows);
                        if (totalAxisNum < 2)
                        {
                            totalAxisNum = 2;
                        }
                        DataGridViewColumn column = new DataGridViewTextBoxColumn();
                        column.HeaderText = "参数项";
                        text = column.HeaderText;
                        GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                        column.HeaderText = text;
                        column.SortMode = DataGridViewColumnSortMode.NotSortable;
                        // Starts from the column's default width, so the label column is 10 pixels
                        // wider than default.
                        column.Width += 10;
                        column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                        column.DefaultCellStyle.BackColor = Color.LightGray;
                        // Space left for axis columns after the label column and a 25-pixel
                        // allowance. For example, with the designer's 772-pixel grid and a
                        // 110-pixel label column, that leaves 637, so four axes get 637/4 = 159
                        // pixels each through integer division.
                        int IOWidth = dgv.Width - column.Width - 25;
                        // The label goes in at index 0 and each axis at j + 1, so the columns read
                        // label, "#0", "#1", and so on. Cell k of every row built below therefore
                        // lands under "#" k-1.
                        dgv.Columns.Insert(0, column);
                        for (int j = 0; j < totalAxisNum; j++)
                        {
                            column = new DataGridViewTextBoxColumn();
                            column.HeaderText = "#" + j.ToString();
                            column.Width = IOWidth / totalAxisNum;
                            column.SortMode = DataGridViewColumnSortMode.NotSortable;
                            column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                            dgv.Columns.Insert(j + 1, column);//注意：索引!
                        }
                    }
                }
            }
            // Drops any bound source so the rows added below are unbound rows built by hand.
            dgv.Rows.Clear();
            dgv.DataSource = null;

            // Second pass: type "5" level-1 rows become either a collapsible group (when "轴数" is
            // "0") or a single flat row (when "轴数" is "1").
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow dr in m_table.Rows)
                {
                    string settingType = dr["配置类型"].ToString();
                    string settingname = dr["配置名称"].ToString();
                    // Names and items are translated here and in every inner scan. Equality tests
                    // then compare translated text on both sides, which keeps them consistent in
                    // any language.
                    text = settingname;
                    GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                    settingname = text;
                    string settingitem = dr["配置项"].ToString();
                    text = settingitem;
                    GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                    settingitem = text;
                    string level = dr["级别"].ToString();
                    string value = dr["配置值"].ToString();
                    string controlType = dr["控件类型"].ToString();//按枚举类型解析配置值表述
                    // Kept as text for the level-1 tests below, which compare against "0" and "1"
                    // as exact strings.
                    string DisplayColumns = dr["轴数"].ToString();
                    //轴信息参数显示
                    if (settingType == "5" && level == "1" && DisplayColumns == "0")
                    {
                        // Group header: gray, bold label, read-only, and collapsed by default. Its
                        // child rows are gathered from the level-2 rows of the same group.
                        MyDataGridView.CollapseDataGridViewRow groupRow = new MyDataGridView.CollapseDataGridViewRow();
                        groupRow.DefaultCellStyle.BackColor = Color.LightGray;
                        groupRow.IsCollapse = true;//分组默认收起
                        DataGridViewTextBoxCell cell = new DataGridViewTextBoxCell();
                        cell.Value = settingitem;
                        Font font = new System.Drawing.Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);
                        cell.Style.Font = font;
                        groupRow.Cells.Add(cell);
                        groupRow.ReadOnly = true;

                        // Each level-2 row of this group with "轴数" "1" defines one child row. Its
                        // values for the other axes are found by the inner scan over the whole
                        // table.
                        foreach (DataRow dr1 in m_table.Rows)
                        {
                            string settingTypeG1 = dr1["配置类型"].ToString();
                            string settingnameG1 = dr1["配置名称"].ToString();
                            text = settingnameG1;
                            GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                            settingnameG1 = text;
                            string settingitemG1 = dr1["配置项"].ToString();
                            text = settingitemG1;
                            GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                            settingitemG1 = text;
                            string levelG1 = dr1["级别"].ToString();
                            string valueG1 = dr1["配置值"].ToString();
                            string controlTypeG1 = dr1["控件类型"].ToString();//按枚举类型解析配置值表述
                            string DisplayColumnsG1 = dr1["轴数"].ToString();
                            // Parsed for every row, not just matching ones, so any non-integer
                            // "轴数" stops the build here.
                            int DisplayColumnsG1Value = int.Parse(DisplayColumnsG1);
                            if (settingTypeG1 == "5" && settingnameG1 == settingname && levelG1 == "2" && DisplayColumnsG1 == "1")
                            {
                                DataGridViewRow row = new DataGridViewRow();
                                DataGridViewTextBoxCell cell1 = new DataGridViewTextBoxCell();
                                cell1.Value = settingitemG1;
                                row.Cells.Add(cell1);
                                cell1.ReadOnly = true;

                                // k runs from 1 to the axis count. The row whose "轴数" equals k
                                // supplies cell k, which sits in column "#" k-1.
                                for (int k = 1; k <= totalAxisNum; k++)
                                {
                                    foreach (DataRow dr2 in m_table.Rows)
                                    {
                                        string settingType2 = dr2["配置类型"].ToString();
                                        string settingname2 = dr2["配置名称"].ToString();
                                        text = settingname2;
                                        GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                                        settingname2 = text;
                                        string settingitem2 = dr2["配置项"].ToString();
                                        text = settingitem2;
                                        GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                                        settingitem2 = text;
                                        string level2 = dr2["级别"].ToString();
                                        string value2 = dr2["配置值"].ToString();
                                        text = value2;
                                        GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                                        value2 = text;
                                        string controlType2 = dr2["控件类型"].ToString();//按枚举类型解析配置值表述
                                        string content2 = dr2["内容"].ToString();
                                        int controlTypeValue = int.Parse(controlType2);
                                        string DisplayColumns2 = dr2["轴数"].ToString();
                                        int DisplayColumns2Value = int.Parse(DisplayColumns2);
                                        // The row must match type, group name, item, level 2 and
                                        // axis number. If several rows match, each adds its own
                                        // cell.
                                        if (settingType2 == "5" && settingname2 == settingname && settingitem2 == settingitemG1 && level2 == "2" && DisplayColumns2Value == k)
                                        {
                                            switch (controlTypeValue)
                                            {
                                                // FIXED adds no cell. Any later axis value in this
                                                // row therefore sits one column further left than
                                                // its "轴数".
                                                case (int)mySetTreePanel.CONTROLTYPE.FIXED:
                                                    break;

                                                case (int)mySetTreePanel.CONTROLTYPE.INPUT:
                                                    DataGridViewTextBoxCell cell2 = new DataGridViewTextBoxCell();
                                                    cell2.Value = value2;
                                                    row.Cells.Add(cell2);
                                                    break;

                                                case (int)mySetTreePanel.CONTROLTYPE.COMBOBOX:
                                                    DataGridViewComboBoxCell cell3 = new DataGridViewComboBoxCell();
                                                    // Options come from the "内容" column split on ';', so
                                                    // "A;B" gives two options. Empty content gives one
                                                    // empty option.
                                                    string[] items = content2.Split(';');
                                                    // The value was translated the same way as the
                                                    // options, so a stored value can equal one of the
                                                    // listed items.
                                                    cell3.Value = value2;
                                                    int len = items.Count();
                                                    for (int j = 0; j < len; j++)
                                                    {
                                                        text = items[j];
                                                        GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                                                        items[j] = text;
                                                        cell3.Items.Add(items[j]);
                                                    }
                                                    row.Cells.Add(cell3);
                                                    break;

                                                case (int)mySetTreePanel.CONTROLTYPE.CHECK:
                                                    DataGridViewCheckBoxCell cell4 = new DataGridViewCheckBoxCell();
                                                    // Any text other than "0", including an empty value,
                                                    // shows as checked.
                                                    cell4.Value = true;
                                                    if (value2 == "0")
                                                    {
                                                        cell4.Value = false;
                                                    }
                                                    row.Cells.Add(cell4);
                                                    break;

                                                case (int)mySetTreePanel.CONTROLTYPE.BUTTON:
                                                    // Button cells are added without a value.
                                                    DataGridViewButtonCell cell5 = new DataGridViewButtonCell();
                                                    row.Cells.Add(cell5);
                                                    break;
                                            }
                                        }


                                    }
                                }

                                // The child row belongs to the group row. It reaches the grid only
                                // when the group row is added below.
                                groupRow.Rows.Add(row);
                            }
                        }

                        dgv.Rows.Add(groupRow);
                    }

                    // Flat row: the level-1 row's own values fill the axis columns, and the row is
                    // shown expanded.
                    if (settingType == "5" && level == "1" && DisplayColumns == "1")
                    {
                        MyDataGridView.CollapseDataGridViewRow groupRow = new MyDataGridView.CollapseDataGridViewRow();
                        groupRow.IsCollapse = false;
                        DataGridViewTextBoxCell cell = new DataGridViewTextBoxCell();
                        cell.Value = settingitem;
                        Font font = new System.Drawing.Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);
                        cell.Style.Font = font;
                        groupRow.Cells.Add(cell);
                        cell.ReadOnly = true;

                        // Matches level-1 rows with the same name and item. The header row itself
                        // has "轴数" "1", so it is found at i = 1 and supplies the value in column
                        // "#0".
                        for (int i = 1; i <= totalAxisNum; i++)
                        {
                            foreach (DataRow dr1 in m_table.Rows)
                            {
                                string settingType1 = dr1["配置类型"].ToString();
                                string settingname1 = dr1["配置名称"].ToString();
                                text = settingname1;
                                GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                                settingname1 = text;
                                string settingitem1 = dr1["配置项"].ToString();
                                text = settingitem1;
                                GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                                settingitem1 = text;
                                string level1 = dr1["级别"].ToString();
                                string value1 = dr1["配置值"].ToString();
                                text = value1;
                                GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                                value1 = text;
                                string controlType1 = dr1["控件类型"].ToString();//按枚举类型解析配置值表述
                                string content1 = dr1["内容"].ToString();
                                int controlTypeValue = int.Parse(controlType1);
                                string DisplayColumns1 = dr1["轴数"].ToString();
                                int DisplayColumns1Value = int.Parse(DisplayColumns1);

                                // Unlike the group branch, "轴数" is compared as a parsed integer,
                                // so "01" would also match axis 1.
                                if (settingType1 == "5" && settingname1 == settingname && settingitem1 == settingitem && level1 == "1" && DisplayColumns1Value == i)
                                {
                                    switch (controlTypeValue)
                                    {
                                        case (int)mySetTreePanel.CONTROLTYPE.FIXED:
                                            break;

                                        case (int)mySetTreePanel.CONTROLTYPE.INPUT:
                                            DataGridViewTextBoxCell cell1 = new DataGridViewTextBoxCell();
                                            cell1.Value = value1;
                                            groupRow.Cells.Add(cell1);
                                            break;

                                        case (int)mySetTreePanel.CONTROLTYPE.COMBOBOX:
                                            DataGridViewComboBoxCell cell3 = new DataGridViewComboBoxCell();
                                            string[] items = content1.Split(';');
                                            cell3.Value = value1;
                                            int len = items.Count();
                                            for (int j = 0; j < len; j++)
                                            {
                                                text = items[j];
                                                GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                                                items[j] = text;
                                                cell3.Items.Add(items[j]);
                                            }
                                            groupRow.Cells.Add(cell3);
                                            break;

                                        case (int)mySetTreePanel.CONTROLTYPE.CHECK:
                                            DataGridViewCheckBoxCell cell4 = new DataGridViewCheckBoxCell();
                                            cell4.Value = true;
                                            if (value1 == "0")
                                            {
                                                cell4.Value = false;
                                            }
                                            groupRow.Cells.Add(cell4);
                                            break;

                                        case (int)mySetTreePanel.CONTROLTYPE.BUTTON:
                                            DataGridViewButtonCell cell5 = new DataGridViewButtonCell();
                                            groupRow.Cells.Add(cell5);
                                            break;
                                    }

                                }
                            }
                        }

                        // Flat rows are added at the grid's top level, in table order among the
                        // groups.
                        dgv.Rows.Add(groupRow);
                    }
                }
            }

            // Third pass: same layout rules as the type "5" pass, applied to type "9" rows.
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow dr in m_table.Rows)
                {
                    string settingType = dr["配置类型"].ToString();
                    string settingname = dr["配置名称"].ToString();
                    text = settingname;
                    GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                    settingname = text;
                    string settingitem = dr["配置项"].ToString();
                    text = settingitem;
                    GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                    settingitem = text;
                    string level = dr["级别"].ToString();
                    string value = dr["配置值"].ToString();
                    string controlType = dr["控件类型"].ToString();//按枚举类型解析配置值表述
                    string DisplayColumns = dr["轴数"].ToString();
                    if (settingType == "9" && level == "1" && DisplayColumns == "0")
                    {
                        // Group header for type "9" parameters, collapsed by default like the type
                        // "5" groups.
                        MyDataGridView.CollapseDataGridViewRow groupRow = new MyDataGridView.CollapseDataGridViewRow();
                        groupRow.DefaultCellStyle.BackColor = Color.LightGray;
                        groupRow.IsCollapse = true;//分组默认收起
                        DataGridViewTextBoxCell cell = new DataGridViewTextBoxCell();
                        cell.Value = settingitem;
                        Font font = new System.Drawing.Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);
                        cell.Style.Font = font;
                        groupRow.Cells.Add(cell);
                        groupRow.ReadOnly = true;

                        foreach (DataRow dr1 in m_table.Rows)
                        {
                            string settingTypeG1 = dr1["配置类型"].ToString();
                            string settingnameG1 = dr1["配置名称"].ToString();
                            text = settingnameG1;
                            GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                            settingnameG1 = text;
                            string settingitemG1 = dr1["配置项"].ToString();
                            text = settingitemG1;
                            GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                            settingitemG1 = text;
                            string levelG1 = dr1["级别"].ToString();
                            string valueG1 = dr1["配置值"].ToString();
                            string controlTypeG1 = dr1["控件类型"].ToString();//按枚举类型解析配置值表述
                            string DisplayColumnsG1 = dr1["轴数"].ToString();
                            int DisplayColumnsG1Value = int.Parse(DisplayColumnsG1);
                            // Child item rows of a type "9" group come from level-2 rows with "轴数"
                            // "1".
                            if (settingTypeG1 == "9" && settingnameG1 == settingname && levelG1 == "2" && DisplayColumnsG1 == "1")
                            {
                                DataGridViewRow row = new DataGridViewRow();
                                DataGridViewTextBoxCell cell1 = new DataGridViewTextBoxCell();
                                cell1.Value = settingitemG1;
                                row.Cells.Add(cell1);
                                cell1.ReadOnly = true;

                                for (int k = 1; k <= totalAxisNum; k++)
                                {
                                    foreach (DataRow dr2 in m_table.Rows)
                                    {
                                        string settingType2 = dr2["配置类型"].ToString();
                                        string settingname2 = dr2["配置名称"].ToString();
                                        text = settingname2;
                                        GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                                        settingname2 = text;
                                        string settingitem2 = dr2["配置项"].ToString();
                                        text = settingitem2;
                                        GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                                        settingitem2 = text;
                                        string level2 = dr2["级别"].ToString();
                                        string value2 = dr2["配置值"].ToString();
                                        text = value2;
                                        GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                                        value2 = text;
                                        string controlType2 = dr2["控件类型"].ToString();//按枚举类型解析配置值表述
                                        string content2 = dr2["内容"].ToString();
                                        int controlTypeValue = int.Parse(controlType2);
                                        string DisplayColumns2 = dr2["轴数"].ToString();
                                        int DisplayColumns2Value = int.Parse(DisplayColumns2);
                                        // Matches the row that holds this item's value for axis
                                        // column k.
                                        if (settingType2 == "9" && settingname2 == settingname && settingitem2 == settingitemG1 && level2 == "2" && DisplayColumns2Value == k)
                                        {
                                            switch (controlTypeValue)
                                            {
                                                case (int)mySetTreePanel.CONTROLTYPE.FIXED:
                                                    break;

                                                case (int)mySetTreePanel.CONTROLTYPE.INPUT:
                                                    DataGridViewTextBoxCell cell2 = new DataGridViewTextBoxCell();
                                                    cell2.Value = value2;
                                                    row.Cells.Add(cell2);
                                                    break;

                                                case (int)mySetTreePanel.CONTROLTYPE.COMBOBOX:
                                                    DataGridViewComboBoxCell cell3 = new DataGridViewComboBoxCell();
                                                    string[] items = content2.Split(';');
                                                    cell3.Value = value2;
                                                    int len = items.Count();
                                                    for (int j = 0; j < len; j++)
                                                    {
                                                        text = items[j];
                                                        GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                                                        items[j] = text;
                                                        cell3.Items.Add(items[j]);
                                                    }
                                                    row.Cells.Add(cell3);
                                                    break;

                                                case (int)mySetTreePanel.CONTROLTYPE.CHECK:
                                                    DataGridViewCheckBoxCell cell4 = new DataGridViewCheckBoxCell();
                                                    cell4.Value = true;
                                                    if (value2 == "0")
                                                    {
                                                        cell4.Value = false;
                                                    }
                                                    row.Cells.Add(cell4);
                                                    break;

                                                case (int)mySetTreePanel.CONTROLTYPE.BUTTON:
                                                    DataGridViewButtonCell cell5 = new DataGridViewButtonCell();
                                                    row.Cells.Add(cell5);
                                                    break;
                                            }
                                        }


                                    }
                                }

                                groupRow.Rows.Add(row);
                            }
                        }

                        dgv.Rows.Add(groupRow);
                    }

                    // Flat type "9" row built from level-1 values, one cell per axis.
                    if (settingType == "9" && level == "1" && DisplayColumns == "1")
                    {
                        MyDataGridView.CollapseDataGridViewRow groupRow = new MyDataGridView.CollapseDataGridViewRow();
                        groupRow.IsCollapse = false;
                        DataGridViewTextBoxCell cell = new DataGridViewTextBoxCell();
                        cell.Value = settingitem;
                        Font font = new System.Drawing.Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);
                        cell.Style.Font = font;
                        groupRow.Cells.Add(cell);
                        cell.ReadOnly = true;

                        for (int i = 1; i <= totalAxisNum; i++)
                        {
                            foreach (DataRow dr1 in m_table.Rows)
                            {
                                string settingType1 = dr1["配置类型"].ToString();
                                string settingname1 = dr1["配置名称"].ToString();
                                text = settingname1;
                                GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                                settingname1 = text;
                                string settingitem1 = dr1["配置项"].ToString();
                                text = settingitem1;
                                GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                                settingitem1 = text;
                                string level1 = dr1["级别"].ToString();
                                string value1 = dr1["配置值"].ToString();
                                text = value1;
                                GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                                value1 = text;
                                string controlType1 = dr1["控件类型"].ToString();//按枚举类型解析配置值表述
                                string content1 = dr1["内容"].ToString();
                                int controlTypeValue = int.Parse(controlType1);
                                string DisplayColumns1 = dr1["轴数"].ToString();
                                int DisplayColumns1Value = int.Parse(DisplayColumns1);

                                // The header row itself matches at i = 1 and fills column "#0".
                                if (settingType1 == "9" && settingname1 == settingname && settingitem1 == settingitem && level1 == "1" && DisplayColumns1Value == i)
                                {
                                    switch (controlTypeValue)
                                    {
                                        case (int)mySetTreePanel.CONTROLTYPE.FIXED:
                                            break;

                                        case (int)mySetTreePanel.CONTROLTYPE.INPUT:
                                            DataGridViewTextBoxCell cell1 = new DataGridViewTextBoxCell();
                                            cell1.Value = value1;
                                            groupRow.Cells.Add(cell1);
                                            break;

                                        case (int)mySetTreePanel.CONTROLTYPE.COMBOBOX:
                                            DataGridViewComboBoxCell cell3 = new DataGridViewComboBoxCell();
                                            string[] items = content1.Split(';');
                                            cell3.Value = value1;
                                            int len = items.Count();
                                            for (int j = 0; j < len; j++)
                                            {
                                                text = items[j];
                                                GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                                                items[j] = text;
                                                cell3.Items.Add(items[j]);
                                            }
                                            groupRow.Cells.Add(cell3);
                                            break;

                                        case (int)mySetTreePanel.CONTROLTYPE.CHECK:
                                            DataGridViewCheckBoxCell cell4 = new DataGridViewCheckBoxCell();
                                            cell4.Value = true;
                                            if (value1 == "0")
                                            {
                                                cell4.Value = false;
                                            }
                                            groupRow.Cells.Add(cell4);
                                            break;

                                        case (int)mySetTreePanel.CONTROLTYPE.BUTTON:
                                            DataGridViewButtonCell cell5 = new DataGridViewButtonCell();
                                            groupRow.Cells.Add(cell5);
                                            break;
                                    }

                                }
                            }
                        }

                        dgv.Rows.Add(groupRow);
                    }
                }
            }
        }
                
        /// <summary>
        /// Builds the read-only status grid: a centered label column plus one column per axis, then
        /// five rows for position, speed, latch state, latch position and axis state.
        /// workTimer_Tick addresses these rows as indexes 0 to 4, so their order must not change.
        /// </summary>
        private void creathomeLatchStatusDgv(DataGridView dgv)
        {
            int totalAxisNum = 2;
            string text = this.Text;
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow dr in m_table.Rows)
                {
                    string settingType = dr["配置类型"].ToString();
                    if (settingType == "0")//表示运动轴数目设置
                    {
                        string rows = dr["轴数"].ToString();
                        // Same type "0" lookup and minimum of 2 as the parameter grid, so both
                        // grids have the same number of axis columns.
                        totalAxisNum = int.Parse(rows);
                        if (totalAxisNum < 2)
                        {
                            totalAxisNum = 2;
                        }
                        DataGridViewColumn column = new DataGridViewTextBoxColumn();
                        column.HeaderText = "轴信息";
                        text = column.HeaderText;
                        GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                        column.HeaderText = text;

                        column.SortMode = DataGridViewColumnSortMode.NotSortable;
                        column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                        column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                        column.Width += 10;
                        // Same width split as the parameter grid: with 772 pixels and a 110-pixel
                        // label column, two axes get 318 pixels each.
                        int IOWidth = dgv.Width - column.Width - 25;
                        dgv.Columns.Insert(0, column);
                        for (int j = 0; j < totalAxisNum; j++)
                        {
                            column = new DataGridViewTextBoxColumn();
                            column.HeaderText = "#" + j.ToString();
                            column.Width = IOWidth / totalAxisNum;
                            column.SortMode = DataGridViewColumnSortMode.NotSortable;
                            column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                            column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                            dgv.Columns.Insert(j + 1, column);//注意：索引!
                        }
                    }
                }
            }
            // Removes any existing rows and unbinds the grid before adding the fixed rows by hand.
            dgv.Rows.Clear();            
            dgv.DataSource = null;
            DataGridViewRow dgvRow = new DataGridViewRow();
			DataGridViewTextBoxCell objCell = new DataGridViewTextBoxCell();
            //行1
			objCell.Value = "当前位置(pulse)";
            text = objCell.Value.ToString();
            GlobalVariables.g_LangManager.GetGridContext(text, ref text);
            objCell.Value = text;

			dgvRow.Cells.Add(objCell);
            // Rows 1 to 4 take their cell count from m_totalAxisNum, while the columns come from
            // the table's axis count.
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                objCell = new DataGridViewTextBoxCell();
				// Stored as an int. The timer reads it back through ToString and long.Parse, so
				// "0" parses cleanly.
				objCell.Value = 0;
				dgvRow.Cells.Add(objCell);
			}
			dgv.Rows.Add(dgvRow);
            //行2
            dgvRow = new DataGridViewRow();
			objCell = new DataGridViewTextBoxCell();
			objCell.Value = "当前速度(pulse/s)";
            text = objCell.Value.ToString();
            GlobalVariables.g_LangManager.GetGridContext(text, ref text);
            objCell.Value = text;

			dgvRow.Cells.Add(objCell);
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                objCell = new DataGridViewTextBoxCell();
                // Starting at -1 means a stopped axis that reads speed 0 still differs on the
                // first tick. That sets changed, so the first tick writes real positions and
                // speeds into rows 1 and 2.
                objCell.Value = -1;
                dgvRow.Cells.Add(objCell);
            }
            dgv.Rows.Add(dgvRow);
            //行3
            dgvRow = new DataGridViewRow();
            objCell = new DataGridViewTextBoxCell();
            objCell.Value = "锁存状态";
            text = objCell.Value.ToString();
            GlobalVariables.g_LangManager.GetGridContext(text, ref text);
            objCell.Value = text;

            dgvRow.Cells.Add(objCell);
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                objCell = new DataGridViewTextBoxCell();
                // Initial latch state text; the timer replaces it on every tick according to the
                // latch mode and flag.
                objCell.Value = "禁用";
                text = objCell.Value.ToString();
                GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                objCell.Value = text;

                dgvRow.Cells.Add(objCell);
            }
            dgv.Rows.Add(dgvRow);
            //行4
            dgvRow = new DataGridViewRow();
            objCell = new DataGridViewTextBoxCell();
            objCell.Value = "锁存位置";
            text = objCell.Value.ToString();
            GlobalVariables.g_LangManager.GetGridContext(text, ref text);
            objCell.Value = text;

            dgvRow.Cells.Add(objCell);
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                objCell = new DataGridViewTextBoxCell();
                objCell.Value = 0;
                dgvRow.Cells.Add(objCell);
            }
            dgv.Rows.Add(dgvRow);
            //行5
            dgvRow = new DataGridViewRow();
            objCell = new DataGridViewTextBoxCell();
            objCell.Value = "轴状态";
            text = objCell.Value.ToString();
            GlobalVariables.g_LangManager.GetGridContext(text, ref text);
            objCell.Value = text;

            dgvRow.Cells.Add(objCell);
            // This row takes its cell count from the table's axis count. Its "停止" text is not
            // translated here; the timer translates it on its first tick.
            for (int i = 0; i < totalAxisNum; i++)
            {
                objCell = new DataGridViewTextBoxCell();
                objCell.Value = "停止";
                dgvRow.Cells.Add(objCell);
            }
            dgv.Rows.Add(dgvRow);
            // Clears the default current cell so no status cell appears selected.
            dgv.ClearSelection();
        }
        
        /// <summary>
        /// Polls the card every tick. It reads speed, position, motion-done state and, for the
        /// LTDMC and 2410C branches, latch mode, flag and value per axis. Latch state, latch value
        /// and axis state are rewritten every tick, but position and speed only when some axis
        /// changed.
        /// </summary>
        private void workTimer_Tick(object sender, EventArgs e)
        {
            // These arrays start at zero. A card branch that reads no latch data, such as DMC5480,
            // leaves mode 0, which shows as disabled, and a latch value of 0.
            ushort[] homeLatchMode = new ushort[m_totalAxisNum];
            long[] homeLatchFlag = new long[m_totalAxisNum];
            long[] homeLatchValue = new long[m_totalAxisNum];
            // Returns before any grid read when no card is set.
            if (m_cardNo == -1)
            {
                return;
            }
            ushort cardnum = (ushort)m_cardNo;
            long[] postion = new long[m_totalAxisNum];
            long[] nowPostion = new long[m_totalAxisNum];
            long[] nowSpeed = new long[m_totalAxisNum];
            long[] oldSpeed = new long[m_totalAxisNum];
            int[] status = new int[m_totalAxisNum];

            int changed = 0;
            int i = 0;
            i = 1;
            for (; i <= m_totalAxisNum; i++)
            {
                // Uses the values already shown in status rows 1 and 2 as the previous reading.
                // The grid is the only store of old values between ticks, and long.Parse requires
                // those cells to hold integer text.
                nowPostion[i - 1] = long.Parse(homeLatchStatusDgv.Rows[0].Cells[i].Value.ToString());
                oldSpeed[i - 1] = long.Parse(homeLatchStatusDgv.Rows[1].Cells[i].Value.ToString());
            }

            int axis = 0;
            ushort latchMode = 0;
            ushort islatch = 0;
            ushort reverse2 = 0;

            for (i = 0; i < m_totalAxisNum; i++)
            {
                if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800"
                    || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400"
                    || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC3410"
                    || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                {
                    nowSpeed[i] = (long)CardFunction.m_LTDMC.read_current_speed(cardnum, (ushort)i);
                    postion[i] = CardFunction.m_LTDMC.get_position(cardnum, (ushort)i);
                    status[i] = CardFunction.m_LTDMC.check_done(cardnum, (ushort)i);
                    axis = i;
                    // Fills latchMode, islatch and reverse2 by reference; only latchMode is kept,
                    // and it decides which latch-state text is shown.
                    CardFunction.m_LTDMC.get_homelatch_mode(cardnum, (ushort)axis, ref latchMode, ref islatch, ref reverse2);
                    homeLatchMode[i] = latchMode;
                    homeLatchFlag[i] = CardFunction.m_LTDMC.get_homelatch_flag(cardnum, (ushort)axis);
                    homeLatchValue[i] = CardFunction.m_LTDMC.get_homelatch_value(cardnum, (ushort)axis);
                }

                if (m_cardType == "DMC2410C")
                {
                    nowSpeed[i] = (long)CardFunction.m_2410C.read_current_speed(cardnum, (ushort)i);
                    postion[i] = CardFunction.m_2410C.get_position(cardnum, (ushort)i);
                    status[i] = CardFunction.m_2410C.check_done(cardnum, (ushort)i);
                    axis = i;
                    CardFunction.m_2410C.get_homelatch_mode(cardnum, (ushort)axis, ref latchMode, ref islatch, ref reverse2);
                    homeLatchMode[i] = latchMode;
                    homeLatchFlag[i] = CardFunction.m_2410C.get_homelatch_flag(cardnum, (ushort)axis);
                    homeLatchValue[i] = CardFunction.m_2410C.get_homelatch_value(cardnum, (ushort)axis);
                }

                // This branch reads motion values only; no latch mode, flag or value is read for
                // this card type.
                if (m_cardType == "DMC5480")
                {
                    nowSpeed[i] = (long)CardFunction.m_5480.read_current_speed(cardnum, (ushort)i);
                    postion[i] = CardFunction.m_5480.get_position(cardnum, (ushort)i);
                    status[i] = CardFunction.m_5480.check_done(cardnum, (ushort)i);
                }

                // A difference on any one axis is enough to rewrite position and speed for all
                // axes below.
                if (nowSpeed[i] != oldSpeed[i] || postion[i] != nowPostion[i])
                {
                    changed = 1;
                }
            }

            // Reused as a scratch buffer for every translation in the loop below.
            string stopStr = "停止";
            i = 1;
            for (; i <= m_totalAxisNum; i++)
            {
                // A check_done result of 0 is treated as moving: the cell turns green and shows
                // the animated text.
                if (status[i - 1] == 0)
                {
                    homeLatchStatusDgv.Rows[4].Cells[i].Style.BackColor = Color.Green;
                    string moveStr = "运动中";
                    stopStr = moveStr;
                    GlobalVariables.g_LangManager.GetGridContext(stopStr, ref stopStr);
                    moveStr = stopStr;
                    string[] moveText = new string[4];
                    moveText[0] = "   ";
                    moveText[1] = ".  ";
                    moveText[2] = ".. ";
                    moveText[3] = "...";
                    // The counter wraps when it reaches 4000 / Interval, which is 400 at 10 ms.
                    // The wrap is checked before indexing, so the largest index used is 399.
                    if (m_statusIndex == 4000 / workTimer.Interval)
                    {
                        m_statusIndex = 0;
                    }
                    // Maps the counter to one of four dot strings. At 10 ms, 0 to 99 gives 0, 100
                    // to 199 gives 1, and 399 gives 3, so with one moving axis each stage lasts
                    // about one second. With two moving axes the counter advances twice per tick
                    // and the cycle halves.
                    int moveIndex = m_statusIndex * workTimer.Interval / 1000;
                    homeLatchStatusDgv.Rows[4].Cells[i].Value = moveStr + moveText[moveIndex];
                    // Advances once per moving axis per tick, not once per tick.
                    m_statusIndex++;
                }
                else
                {
                    // Any nonzero check_done result is shown as stopped on a white background.
                    homeLatchStatusDgv.Rows[4].Cells[i].Style.BackColor = Color.White;
                    homeLatchStatusDgv.Rows[4].Cells[i].Value = "停止";
                    stopStr = homeLatchStatusDgv.Rows[4].Cells[i].Value.ToString();
                    GlobalVariables.g_LangManager.GetGridContext(stopStr, ref stopStr);
                    homeLatchStatusDgv.Rows[4].Cells[i].Value = stopStr;
                }

                // Latch mode 0 shows disabled. Otherwise a flag of 0 shows not latched, and any
                // nonzero flag shows latched.
                if (homeLatchMode[i-1] == 0)
                {
                    homeLatchStatusDgv.Rows[2].Cells[i].Value = "禁用";
                    stopStr = homeLatchStatusDgv.Rows[2].Cells[i].Value.ToString();
                    GlobalVariables.g_LangManager.GetGridContext(stopStr, ref stopStr);
                    homeLatchStatusDgv.Rows[2].Cells[i].Value = stopStr;
                }
                else
                {
                    if (homeLatchFlag[i-1] == 0)
                    {
                        homeLatchStatusDgv.Rows[2].Cells[i].Value = "未锁存";
                        stopStr = homeLatchStatusDgv.Rows[2].Cells[i].Value.ToString();
                        GlobalVariables.g_LangManager.GetGridContext(stopStr, ref stopStr);
                        homeLatchStatusDgv.Rows[2].Cells[i].Value = stopStr;
                    }
                    else
                    {
                        homeLatchStatusDgv.Rows[2].Cells[i].Value = "已锁存";
                        stopStr = homeLatchStatusDgv.Rows[2].Cells[i].Value.ToString();
                        GlobalVariables.g_LangManager.GetGridContext(stopStr, ref stopStr);
                        homeLatchStatusDgv.Rows[2].Cells[i].Value = stopStr;
                    }
                }

                // The latch position is shown every tick, whether or not a latch has occurred.
                homeLatchStatusDgv.Rows[3].Cells[i].Value = homeLatchValue[i-1].ToString();
            }

            // Grid writes for position and speed are skipped while nothing has changed. That also
            // keeps the stored previous values equal to the last real reading.
            if (changed != 0)
            {
                i = 1;
                for (; i <= m_totalAxisNum; i++)
                {
                    homeLatchStatusDgv.Rows[0].Cells[i].Value = postion[i-1].ToString();
                }
                i = 1;
                for (; i <= m_totalAxisNum; i++)
                {
                    homeLatchStatusDgv.Rows[1].Cells[i].Value = nowSpeed[i-1].ToString();
                }
                changed = 0;
            }
        }
        
        /// <summary>
        /// Reads axis selection and the type "9" latch parameters from m_table, then applies them
        /// to each selected axis. The raw stored text is compared against literals, not the
        /// translated grid text, so only values in the form writeTable stores are recognized.
        /// </summary>
        private void setHomeLatchBtn_Click(object sender, EventArgs e)
        {
            if (m_cardNo == -1)
            {
                return;
            }
            ushort cardNum = (ushort)m_cardNo;
            ushort[] enable = new ushort[m_totalAxisNum];
            ushort[] source = new ushort[m_totalAxisNum];
            ushort[] edge = new ushort[m_totalAxisNum];
            int[] selectAxis = new int[m_totalAxisNum];
            // Arrays are sized by m_totalAxisNum, and the table is scanned with "轴数" values 1 to
            // m_totalAxisNum, each mapping to index i-1.
            int i = 0;
            i = 1;
            for (; i <= m_totalAxisNum; i++)
            {
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow dr in m_table.Rows)
                    {

                        string settingType = dr["配置类型"].ToString();
                        string settingitem = dr["配置项"].ToString();
                        string rows = dr["轴数"].ToString();
                        string content = dr["配置值"].ToString();
                        int DisplayColumns = int.Parse(rows);
                        // The item text is compared untranslated against the literal, so the table
                        // must hold this exact item name.
                        if (settingType == "5" && settingitem == "运动轴选择" && DisplayColumns == i)
                        {
                            if (content == "1")
                            {
                                // Any value other than "1" or "0" leaves the axis unselected,
                                // because the array starts at zero.
                                selectAxis[i - 1] = 1;
                            }
                            if (content == "0")
                            {
                                selectAxis[i - 1] = 0;
                            }
                        }
                    }
                }
            }
            i = 1;
            for (; i <= m_totalAxisNum; i++)
            {
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow dr in m_table.Rows)
                    {

                        string settingType = dr["配置类型"].ToString();
                        string settingName = dr["配置名称"].ToString();
                        string settingitem = dr["配置项"].ToString();
                        string content = dr["配置值"].ToString();
                        string controlTyep = dr["内容"].ToString();
                        string rows = dr["轴数"].ToString();
                        int DisplayColumns = int.Parse(rows);
                        // "1" turns the latch on and "0" turns it off. Anything else leaves the
                        // zero default.
                        if (settingType == "9" && settingName == "原点锁存参数" && settingitem == "原点锁存使能" && DisplayColumns == i)
                        {
                            if (content == "1")
                            {
                                enable[i - 1] = 1;
                            }
                            if (content == "0")
                            {
                                enable[i - 1] = 0;
                            }
                        }
                        // Maps "指令位置" to 0 and "反馈位置" to 1. Other text leaves 0.
                        if (settingType == "9" && settingName == "原点锁存参数" && settingitem == "原点锁存源选择" && DisplayColumns == i)
                        {
                            if (content == "指令位置")
                            {
                                source[i - 1] = 0;
                            }
                            if (content == "反馈位置")
                            {
                                source[i - 1] = 1;
                            }
                        }
                        // Maps "下降沿" to 0 and "上升沿" to 1. Other text leaves 0.
                        if (settingType == "9" && settingName == "原点锁存参数" && settingitem == "原点锁存触发边沿" && DisplayColumns == i)
                        {
                            if (content == "下降沿")
                            {
                                edge[i - 1] = 0;
                            }
                            if (content == "上升沿")
                            {
                                edge[i - 1] = 1;
                            }
                        }
                    }
                }
            }
            // Only axes whose selection value is exactly "1" are configured; the rest keep their
            // current card settings.
            for (int n = 0; n < m_totalAxisNum; n++)
            {
                if (selectAxis[n] == 1)
                {
                    ushort index = (ushort)n;
                    if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800"
                        || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400"
                        || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC3410"
                        || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                    {
                        // The argument order is enable, then edge, then source, unlike the order
                        // the arrays were filled above.
                        CardFunction.m_LTDMC.set_homelatch_mode(cardNum, index, enable[n], edge[n], source[n]);
                        // On these cards the latch flag is reset right after configuration, so the
                        // timer shows not latched until a new latch occurs.
                        CardFunction.m_LTDMC.reset_homelatch_flag(cardNum, index);
                    }
                    if (m_cardType == "DMC2410C")
                    {
                        // No flag reset is sent for this card type here; resetBtn_Click resets it
                        // separately.
                        CardFunction.m_2410C.set_homelatch_mode(cardNum, index, enable[n], edge[n], source[n]);
                    }
                }
            }
        }

        /// <summary>
        /// Validates an edited parameter cell and stores it in m_table. Any exception in this path,
        /// whether a non-numeric text cell, a null value or a parse failure inside writeTable, is
        /// caught and shown as the same input-error prompt. In that case the grid keeps the new
        /// text but m_table is not updated.
        /// </summary>
        private void HomeLatchDgv_CellValueChanged(object sender, DataGridViewCellEventArgs e)
        {

            try
            {
                // An emptied cell has a null Value, so ToString throws here and the catch shows
                // the prompt.
                string cellValue = ((DataGridView)sender).Rows[e.RowIndex].Cells[e.ColumnIndex].Value.ToString();
                // Cell 0 holds the translated item label, which writeTable matches against the
                // translated "配置项".
                string itemName = ((DataGridView)sender).Rows[e.RowIndex].Cells[0].Value.ToString();
                Type t = ((DataGridView)sender).Rows[e.RowIndex].Cells[e.ColumnIndex].GetType();
                // Text cells must parse as a number, so "-1" or "0.5" is accepted for items
                // that startBtn later reads with Double.Parse.
                if (t == typeof(DataGridViewTextBoxCell))//避免combox类型类型的数据增加或减少数据
                {
                    Convert.ToDouble(cellValue);
                }

                // The column index is passed as the axis number, because column k holds the value
                // whose "轴数" is k.
                writeTable(e.ColumnIndex, itemName, cellValue);
            }
            catch
            {
                string value = "参数输入错误";
                string prompt = "提示";
                GlobalVariables.g_LangManager.GetPromptContext(value, ref value);
                GlobalVariables.g_LangManager.GetPromptContext(prompt, ref prompt);
                MessageBox.Show(value, prompt);
            }
        }

        /// <summary>
        /// Finds the type "5" or "9" rows whose translated item equals title and whose "轴数" equals
        /// the column index, then stores value in "配置值". Check-box values become "0" or "1", and
        /// the text then passes through GetGridStrName before it is stored. The button handlers
        /// read that stored form.
        /// </summary>
        private void writeTable(int index, string title, string value)
        {
            string text = "";
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow dr in m_table.Rows)
                {
                    string settingType = dr["配置类型"].ToString();
                    string settingname = dr["配置名称"].ToString();
                    string settingitem = dr["配置项"].ToString();
                    // Translated so it compares equal to the label shown in grid cell 0.
                    GlobalVariables.g_LangManager.GetGridContext(settingitem, ref settingitem);
                    string content = dr["配置值"].ToString();
                    string controlType = dr["内容"].ToString();
                    string rows = dr["轴数"].ToString();
                    // Parsed for every row, so one non-integer "轴数" makes the whole write throw,
                    // and the caller shows its error prompt.
                    int rows1 = int.Parse(rows);
                    if (settingType == "9" || settingType == "5")//获取当前参数表的子项集合
                    {
                        // Rows are matched by item and axis column only, not by group name, so an
                        // item label shared by two groups updates both.
                        if (rows1 == index && title == settingitem)
                        {
                            // Check-box cells report "True" or "False". These are stored as "1" or
                            // "0", the form the handlers compare against for axis selection and
                            // latch enable.
                            if (value == "False")
                            {
                                value = "0";
                            }
                            if (value == "True")
                            {
                                value = "1";
                            }
                            text = value;
                            GlobalVariables.g_LangManager.GetGridStrName(text, ref text);
                            value = text;
                            // Writes into the shared DataRow, so the change is visible to the
                            // button handlers on their next scan of m_table.
                            dr["配置值"] = value;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Stops every selected axis. Selection and per-axis acceleration are read from the type
        /// "5" rows, and acceleration is used only by the DMC5480 call.
        /// </summary>
        private void stopBtn_Click(object sender, EventArgs e)
        {
            // Fixed at 32 entries, indexed 0 to m_totalAxisNum-1.
            int[] selectAxis = new int[32];
            int i = 0;
            // The same value 1 is passed as the third stop argument for every axis and card type.
            int index = 1;
            double[] acc = new double[32];
            i = 1;
            for (; i <= m_totalAxisNum; i++)
            {
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow dr in m_table.Rows)
                    {

                        string settingType = dr["配置类型"].ToString();
                        string settingname = dr["配置名称"].ToString();
                        string settingitem = dr["配置项"].ToString();
                        string rows = dr["轴数"].ToString();
                        string content = dr["配置值"].ToString();
                        int DisplayColumns = int.Parse(rows);
                        if (settingType == "5" && settingitem == "运动轴选择" && DisplayColumns == i)
                        {
                            if (content == "1")
                            {
                                selectAxis[i - 1] = 1;
                            }
                            if (content == "0")
                            {
                                selectAxis[i - 1] = 0;
                            }
                        }
                        // Either acceleration label is accepted. Double.Parse throws on
                        // non-numeric text, and this happens before the card check, so bad table
                        // text fails even with no card.
                        if (settingType == "5" && settingname == "单轴运动参数设置" && (settingitem == "加速度" || settingitem == "加速时间(s)") && DisplayColumns == i)
                        {
                            acc[i - 1] = Double.Parse(content);
                        }
                    }
                }
            }
            if (m_cardNo == -1)
            {
                return;
            }
            ushort cardnum = (ushort)m_cardNo;
            for (i = 0; i < m_totalAxisNum; i++)
            {
                if (selectAxis[i] == 1)
                {
                    if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800"
                                               || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400"
                                               || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC3410"
                                               || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                    {
                        // The LTDMC and 2410C calls pass 0 as the last argument; only the DMC5480
                        // call passes the acceleration read from the table.
                        CardFunction.m_LTDMC.stop(cardnum, (ushort)i, (ushort)index, 0);
                    }
                    if (m_cardType == "DMC2410C")
                    {
                        CardFunction.m_2410C.stop(cardnum, (ushort)i, (ushort)index, 0);
                    }
                    if (m_cardType == "DMC5480")
                    {
                        CardFunction.m_5480.stop(cardnum, (ushort)i, (ushort)index, acc[i]);
                    }
                }
            }
        }

        /// <summary>
        /// Sets the counter to 0 on every axis from 0 to m_totalAxisNum-1, whether or not the axis
        /// is selected.
        /// </summary>
        private void clearBtn_Click(object sender, EventArgs e)
        {
            int i = 0;
            // Fixed at false, so only the set_position branches run; no encoder counter is
            // cleared.
            bool encoderOrPosition = false;
            if (m_cardNo == -1)
            {
                return;
            }
            ushort cardnum = (ushort)m_cardNo;
            for (i = 0; i < m_totalAxisNum; i++)
            {
                if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800"
                    || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400"
                    || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC3410"
                    || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                {
                    if (encoderOrPosition)
                    {
                        CardFunction.m_LTDMC.set_encoder(cardnum, (ushort)i, 0);
                    }
                    else
                    {
                        CardFunction.m_LTDMC.set_position(cardnum, (ushort)i, 0);
                    }
                }
                if (m_cardType == "DMC2410C")
                {
                    if (encoderOrPosition)
                    {
                        CardFunction.m_2410C.set_encoder(cardnum, (ushort)i, 0);
                    }
                    else
                    {
                        CardFunction.m_2410C.set_position(cardnum, (ushort)i, 0);
                    }
                }
                if (m_cardType == "DMC5480")
                {
                    if (encoderOrPosition)
                    {
                        CardFunction.m_5480.set_encoder(cardnum, (ushort)i, 0);
                    }
                    else
                    {
                        CardFunction.m_5480.set_position(cardnum, (ushort)i, 0);
                    }
                }
            }
        }
        
        /// <summary>
        /// Starts motion on every selected axis using the "单轴运动参数设置" values in m_table. The LTDMC
        /// and DMC5480 branches call vmove. The DMC2410C branch sets the home mode from the same
        /// speed and direction and calls home_move.
        /// </summary>
        private void startBtn_Click(object sender, EventArgs e)
        {
            // Reads the axis count from the table's type "0" row, as the grids do, with the same
            // minimum of 2.
            int totalAxisNum = 2;
            int i = 0;
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow dr in m_table.Rows)
                {
                    string settingType = dr["配置类型"].ToString();
                    if (settingType == "0")//表示运动轴数目设置
                    {
                        string rows = dr["轴数"].ToString();
                        totalAxisNum = int.Parse(rows);
                        if (totalAxisNum < 2)
                        {
                            totalAxisNum = 2;
                        }
                    }
                }
            }
            // Arrays are fixed at 32 entries. Entries beyond the table's axis count stay zero, so
            // an axis past that count is neither selected nor given speeds.
            int[] selectAxis = new int[32];
            i = 1;
            for (; i <= totalAxisNum; i++)
            {
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow dr in m_table.Rows)
                    {

                        string settingType = dr["配置类型"].ToString();
                        string settingitem = dr["配置项"].ToString();
                        string rows = dr["轴数"].ToString();
                        string content = dr["配置值"].ToString();
                        int DisplayColumns = int.Parse(rows);
                        if (settingType == "5" && settingitem == "运动轴选择" && DisplayColumns == i)
                        {
                            if (content == "1")
                            {
                                selectAxis[i - 1] = 1;
                            }
                            if (content == "0")
                            {
                                selectAxis[i - 1] = 0;
                            }
                        }
                    }
                }
            }
            uint[] dir = new uint[32];
            double[] speed = new double[32];
            double[] rAcc = new double[32];
            double[] rEdec = new double[32];
            double[] sPara = new double[32];
            long[] pos = new long[32];
            // Filled by reference from get_homemode in the 2410C branch; only gapSwitchEnable and
            // accByTime are passed back to set_homemode.
            ushort homeMode = 0;
            ushort gapSwitchEnable = 0;
            ushort accByTime = 0;
            double offSet = 0;
            // 0 selects the trapezoid path and 1 the S-curve path; a table without a matching row
            // keeps 0.
            int curveType = 0;
            i = 1;
            for (; i <= totalAxisNum; i++)
            {
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow dr in m_table.Rows)
                    {
                        string settingType = dr["配置类型"].ToString();
                        string settingname = dr["配置名称"].ToString();
                        string settingitem = dr["配置项"].ToString();
                        string content = dr["配置值"].ToString();
                        string controlType = dr["内容"].ToString();
                        string rows = dr["轴数"].ToString();
                        int DisplayColumns = int.Parse(rows);
                        // Double.Parse throws on non-numeric text, so one bad speed cell aborts
                        // the whole click before any axis moves.
                        if (settingType == "5" && settingname == "单轴运动参数设置" && settingitem == "最大速度(p/s)" && DisplayColumns == i)
                        {
                            speed[i - 1] = Double.Parse(content);
                        }
                        if (settingType == "5" && settingname == "单轴运动参数设置")
                        {
                            // Either the acceleration value or the acceleration-time label fills
                            // the same array, whichever the table holds.
                            if (settingitem == "加速度" || settingitem == "加速时间(s)")
                            {
                                if (DisplayColumns == i)
                                {
                                    rAcc[i - 1] = Double.Parse(content);
                                }
                            }
                        }
                        if (settingType == "5" && settingname == "单轴运动参数设置")
                        {
                            if (settingitem == "减速度" || settingitem == "减速时间(s)")
                            {
                                if (DisplayColumns == i)
                                {
                                    rEdec[i - 1] = Double.Parse(content);
                                }
                            }
                        }
                        if (settingType == "5" && settingname == "单轴运动参数设置")
                        {
                            // The S value is read from whichever label the table holds, "S段系数" or
                            // "S段时间(s)".
                            if (settingitem == "S段系数" || settingitem == "S段时间(s)")
                            {
                                if (DisplayColumns == i)
                                {
                                    sPara[i - 1] = Double.Parse(content);
                                }
                            }
                        }
                        if (settingType == "5" && settingname == "单轴运动参数设置" && settingitem == "终点位置" && DisplayColumns == i)
                        {
                            // Int64.Parse rejects fractional text such as "0.5", even though the
                            // grid's numeric check accepts it, so "终点位置" must be an integer.
                            pos[i - 1] = Int64.Parse(content);
                        }
                        if (settingType == "5" && settingname == "单轴运动参数设置" && settingitem == "运动方向" && DisplayColumns == i)
                        {
                            // Only "正向" gives 1. Any other text, or a missing row, gives 0.
                            if (content == "正向")
                            {
                                dir[i - 1] = 1;
                            }
                            else
                            {
                                dir[i - 1] = 0;
                            }
                        }
                        // Not tied to an axis: it is re-tested on every axis pass, and the last
                        // matching row in the table wins.
                        if (settingType == "6" && settingitem == "速度曲线类型")
                        {
                            if (content == "梯形")
                            {
                                curveType = 0;
                            }
                            if (content == "S型")
                            {
                                curveType = 1;
                            }
                        }
                    }
                }
            }
            // All table reads and parses above run before this check, so format errors are raised
            // even when no card is set.
            if (m_cardNo == -1)
            {
                return;
            }
            ushort cardnum = (ushort)m_cardNo;
            for (i = 1; i <= m_totalAxisNum; i++)
            {
                if (selectAxis[i-1] == 1)
                {
                    // Keeps the direction at exactly 0 or 1 before it is cast to ushort for the
                    // card calls.
                    dir[i - 1] = (uint)dir[i - 1] == 1 ? (uint)1 : (uint)0;
                    if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800"
                               || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400"
                               || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC3410"
                               || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                    {
                        // The S profile is set before the speed profile and vmove. curveType is
                        // not checked on these cards, so the S value is always sent.
                        CardFunction.m_LTDMC.set_s_profile(cardnum, (ushort)(i - 1), 0, sPara[i - 1]);
                        CardFunction.m_LTDMC.set_profile(cardnum, (ushort)(i - 1), 0, speed[i - 1], rAcc[i - 1], rEdec[i - 1], 0);
                        CardFunction.m_LTDMC.vmove(cardnum, (ushort)(i - 1),(ushort)  dir[i - 1], speed[i - 1]);
                    }
                    if (m_cardType == "DMC2410C")
                    {
                        if (curveType == 0)
                        {
                            CardFunction.m_2410C.set_profile(cardnum, (ushort)(i - 1), 0, speed[i - 1], rAcc[i - 1], rEdec[i - 1], 0);
                            // Reads the current home mode so the existing gap-switch and
                            // acc-by-time settings are passed back unchanged. Only direction and
                            // speed change.
                            CardFunction.m_2410C.get_homemode(cardnum, (ushort)(i - 1), ref homeMode, ref offSet, ref gapSwitchEnable, ref accByTime);
                            CardFunction.m_2410C.set_homemode(cardnum, (ushort)(i - 1), (ushort)dir[i - 1], speed[i - 1], gapSwitchEnable, accByTime);
                            CardFunction.m_2410C.home_move(cardnum, (ushort)(i - 1), (ushort)dir[i - 1]);
                        }
                        else
                        {
                            // The S value is scaled by 1000 and truncated to an int, so 0.05
                            // becomes 50 and 0.0005 becomes 0.
                            CardFunction.m_2410C.set_st_profile(cardnum, (ushort)(i - 1), 0, speed[i - 1], rAcc[i - 1], rEdec[i - 1], (int)(sPara[i - 1] * 1000), 0, 0);
                            CardFunction.m_2410C.get_homemode(cardnum, (ushort)(i - 1), ref homeMode, ref offSet, ref gapSwitchEnable, ref accByTime);
                            CardFunction.m_2410C.set_homemode(cardnum, (ushort)(i - 1), (ushort)dir[i - 1], speed[i - 1], gapSwitchEnable, accByTime);
                            CardFunction.m_2410C.home_move(cardnum, (ushort)(i - 1), (ushort)dir[i - 1]);
                        }
                    }
                    if (m_cardType == "DMC5480")
                    {
                        if (curveType == 0)
                        {
                            // The trapezoid path sends an S value of 0. The S-curve path sends the
                            // table value unchanged.
                            CardFunction.m_5480.set_s_profile(cardnum, (ushort)(i - 1), 0, 0);
                        }
                        else
                        {
                            CardFunction.m_5480.set_s_profile(cardnum, (ushort)(i - 1), 0, sPara[i - 1]);
                        }
                        CardFunction.m_5480.set_profile(cardnum, (ushort)(i - 1), 0, speed[i - 1], rAcc[i - 1], rEdec[i - 1], 0);
                        CardFunction.m_5480.vmove(cardnum, (ushort)(i - 1), (ushort)dir[i - 1], speed[i - 1]);
                    }
                }
            }
        }

        /// <summary>
        /// Clears the latch flag of each selected axis so the timer shows not latched until the
        /// next latch event. The DMC5480 has no branch here, so nothing is sent for it.
        /// </summary>
        private void resetBtn_Click(object sender, EventArgs e)
        {
            int[] selectAxis = new int[32];
            int i = 0;
            i = 1;
            for (; i <= m_totalAxisNum; i++)
            {
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow dr in m_table.Rows)
                    {

                        string settingType = dr["配置类型"].ToString();
                        string settingname = dr["配置名称"].ToString();
                        string settingitem = dr["配置项"].ToString();
                        string rows = dr["轴数"].ToString();
                        string content = dr["配置值"].ToString();
                        int DisplayColumns = int.Parse(rows);
                        // Same selection rule as the other handlers: the axis is acted on only
                        // when the stored value is exactly "1".
                        if (settingType == "5" && settingitem == "运动轴选择" && DisplayColumns == i)
                        {
                            if (content == "1")
                            {
                                selectAxis[i - 1] = 1;
                            }
                            if (content == "0")
                            {
                                selectAxis[i - 1] = 0;
                            }
                        }
                    }
                }
            }
            if (m_cardNo == -1)
            {
                return;
            }
            ushort cardnum = (ushort)m_cardNo;
            for (i = 0; i < m_totalAxisNum; i++)
            {
                if (selectAxis[i] == 1)
                {
                    if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800"
                                               || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400"
                                               || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC3410"
                                               || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                    {
                        CardFunction.m_LTDMC.reset_homelatch_flag(cardnum, (ushort)i);
                    }
                    if (m_cardType == "DMC2410C")
                    {
                        CardFunction.m_2410C.reset_homelatch_flag(cardnum, (ushort)i);
                    }
                }
            }
        }

        /// <summary>
        /// Opens the drop-down as soon as a combo-box cell is entered, so one click both selects
        /// the cell and shows its options.
        /// </summary>
        private void HomeLatchDgv_CellEnter(object sender, DataGridViewCellEventArgs e)
        {
            DataGridView dgv = (DataGridView)sender;

            if (dgv.Rows[e.RowIndex].Cells[e.ColumnIndex] is DataGridViewComboBoxCell)
            {
                // F4 is the standard key for opening a drop-down. SendKeys sends it to the active
                // window, which is the grid that just took the cell focus.
                System.Windows.Forms.SendKeys.Send("{F4}");
            }
        }

        /// <summary>
        /// For each selected axis that has latched, reads the latched position and issues pmove to
        /// it. Axes whose flag is 0 are left where they are.
        /// </summary>
        private void setOrgBtn_Click(object sender, EventArgs e)
        {
            int pos = 0;
            int[] selectAxis = new int[32];
            int i = 0;
            i = 1;
            for (; i <= m_totalAxisNum; i++)
            {
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow dr in m_table.Rows)
                    {

                        string settingType = dr["配置类型"].ToString();
                        string settingname = dr["配置名称"].ToString();
                        string settingitem = dr["配置项"].ToString();
                        string rows = dr["轴数"].ToString();
                        string content = dr["配置值"].ToString();
                        int DisplayColumns = int.Parse(rows);
                        if (settingType == "5" && settingitem == "运动轴选择" && DisplayColumns == i)
                        {
                            if (content == "1")
                            {
                                selectAxis[i - 1] = 1;
                            }
                            if (content == "0")
                            {
                                selectAxis[i - 1] = 0;
                            }
                        }
                    }
                }
            }
            if (m_cardNo == -1)
            {
                return;
            }
            ushort cardnum = (ushort)m_cardNo;
            for (i = 0; i < m_totalAxisNum; i++)
            {
                if (selectAxis[i] == 1)
                {
                    if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800"
                                               || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400"
                                               || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC3410"
                                               || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                    {
                        // Only a positive flag counts as latched here, while the timer treats any
                        // nonzero flag as latched.
                        if (CardFunction.m_LTDMC.get_homelatch_flag(cardnum, (ushort)i) > 0)
                        {
                            pos = CardFunction.m_LTDMC.get_homelatch_value(cardnum, (ushort)i);
                            // The latched value is passed as the target with 1 as the last pmove
                            // argument.
                            CardFunction.m_LTDMC.pmove(cardnum, (ushort)i, pos, 1);
                        }
                    }
                    if (m_cardType == "DMC2410C")
                    {
                        if (CardFunction.m_2410C.get_homelatch_flag(cardnum, (ushort)i)> 0)
                        {
                            pos = CardFunction.m_2410C.get_homelatch_value(cardnum, (ushort)i);
                            CardFunction.m_2410C.pmove(cardnum, (ushort)i, pos, 1);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Opens the help file at its keyword index, using this control as the parent window.
        /// </summary>
        private void helpBtn_Click(object sender, EventArgs e)
        {
            string sHelpFile = "motionHelp.chm"; 
            // The keyword string must match an index entry in the help file for the right page to
            // open.
            Help.ShowHelp(this, sHelpFile, System.Windows.Forms.HelpNavigator.KeywordIndex, "辅助功能-原点锁存");
        }

    }
}
