/*
 * Provides a point-table test page where the user edits time, position and speed points in a grid
 * and previews the resulting curves in three charts. From the same page the user can download the
 * table to a motion card for the checked axes, start motion, and watch live position and speed.
 * Parameters such as the motion mode and the start and stop speeds come from the shared DataTable
 * m_table: the parameter grid is built from it and writeTable updates it. The three point lists
 * are the shared state: grid edits write into them, and every chart paint and every download reads
 * them together with the table. PVTtest_Load must run before any painting or timer tick, because
 * it sets the chart geometry, creates the axis check boxes and builds the status rows the timer
 * parses. Every card call is skipped while m_cardNo is -1.
 */
namespace FenroFen
{
    using FenroFen.Properties;
    using MyDataGridView;
    using System;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Data;
    using System.Drawing;
    using System.Linq;
    using System.Windows.Forms;

    /// <summary>
    /// Keeps the three point lists as the one source for the point grid, the chart previews and the
    /// download. Each chart's curve samples are recomputed from scratch on every paint instead of
    /// being cached.
    /// </summary>
    public class PVTtest : UserControl
    {
        /// <summary>
        /// Created in InitializeComponent; it owns the timer and is released in Dispose.
        /// </summary>
        private IContainer components;
        private GroupBox axisSelGroup;
        /// <summary>
        /// Sets how many check boxes Load creates, how many value cells each status row gets, and
        /// the range of every per-axis loop in the clear, download, start and timer handlers. It
        /// defaults to 2 and is public so the host can change it, but only before Load, since
        /// m_axisCheck is sized there. The timer's 100-element arrays cap it at 100.
        /// </summary>
        public int m_totalAxisNum = 2;
        public int m_comNum = 0x100;
        /// <summary>
        /// Bound once, when the control is constructed, to whichever table mainForm.m_curindex
        /// selects at that moment; a later change to that index does not rebind it. Grid builds,
        /// chart draws, downloads and writeTable all read or update rows of this one table through
        /// its Chinese-named columns.
        /// </summary>
        private DataTable m_table = ((DataTable) mainForm.m_tableList[mainForm.m_curindex]);
        /// <summary>
        /// One check box per axis, filled in Load and positioned by LayoutUI; entry i stands for
        /// axis i. Download and start read Checked from it, so it must hold at least m_totalAxisNum
        /// entries.
        /// </summary>
        private List<CheckBox> m_axisCheck = new List<CheckBox>();
        private CollapseDataGridView pvtParamDgv;
        /// <summary>
        /// m_timeList, m_posList and m_speedList are parallel lists: entry i of each belongs to
        /// point i. Every add, delete and clear touches all three, so their lengths stay equal. A
        /// time edit is rejected unless the time list stays strictly increasing.
        /// </summary>
        private List<double> m_timeList = new List<double>();
        private List<int> m_posList = new List<int>();
        private List<double> m_speedList = new List<double>();
        /// <summary>
        /// Cast to ushort for every card call. The value -1 makes the clear, download, start and
        /// timer handlers return without calling the card.
        /// </summary>
        public int m_cardNo;
        /// <summary>
        /// Compared with a fixed set of card type strings to choose which CardFunction object is
        /// called. A type that matches none of them makes every card branch do nothing.
        /// </summary>
        public string m_cardType;
        /// <summary>
        /// The n fields hold the picture box size in pixels. The du fields hold the plot area
        /// inside it, set in PVTtest_Load with margins of 20 pixels on the left, 10 at the top, 10
        /// on the right and 15 at the bottom. The PT and AT groups below follow the same pattern.
        /// </summary>
        private int m_nPageWidthVT;
        private int m_nPageHeightVT;
        private double m_duPageWidthVT;
        private double m_duPageHeightVT;
        private double m_duPageLeftVT;
        private double m_duPageBottomVT;
        private double m_duPageTopVT;
        private double m_duPageRightVT;
        private int m_nPageWidthPT;
        private int m_nPageHeightPT;
        private double m_duPageWidthPT;
        private double m_duPageHeightPT;
        private double m_duPageLeftPT;
        private double m_duPageBottomPT;
        private double m_duPageTopPT;
        private double m_duPageRightPT;
        /// <summary>
        /// Value-per-pixel scales shared by the three draw methods. Each drawing overwrites them
        /// with its own chart's values, so at any moment they belong to whichever chart was painted
        /// last.
        /// </summary>
        private double m_xScale = 1.0;
        private double m_yScale = 1.0;
        public double m_vRanger = 100.0;
        public double m_tRanger = 5.0;
        public double m_aRanger = 100.0;
        private int m_posPageLeft;
        private int m_posPageBottom;
        private int m_posPageTop;
        private int m_posPageRight;
        public double m_pRanger = 100.0;
        private int m_nPageWidthAT;
        private int m_nPageHeightAT;
        private double m_duPageWidthAT;
        private double m_duPageHeightAT;
        private double m_duPageLeftAT;
        private double m_duPageBottomAT;
        private double m_duPageTopAT;
        private double m_duPageRightAT;
        /// <summary>
        /// VTpic, PTpic and ATpic are drawn by drawVTLines, drawPTLines and drawATLines, which plot
        /// the speed, position and acceleration samples against time.
        /// </summary>
        private PictureBox VTpic;
        private PictureBox PTpic;
        private PictureBox ATpic;
        private DataGridView pvtStatusDgv;
        private Button downloadBtn;
        private Button startBtn;
        private Button clearBtn;
        private Button refreshBtn;
        /// <summary>
        /// Enabled in Load with a 10 ms interval; each tick polls the card in workTimer_Tick.
        /// </summary>
        private Timer workTimer;
        /// <summary>
        /// Point grid with columns index, time, 位置 and speed. creatDataDgv rebuilds it from the
        /// lists and adds one extra add row at the end.
        /// </summary>
        private DataGridView dataDgv;
        private DataGridViewTextBoxColumn index;
        private DataGridViewTextBoxColumn time;
        private DataGridViewTextBoxColumn 位置;
        private DataGridViewTextBoxColumn speed;
        private Button clearData;
        private GroupBox groupBox2;
        private GroupBox groupBox3;
        private GroupBox groupBox4;
        private Button helpBtn;

        /// <summary>
        /// Only builds the designer controls. Grids, check boxes, plot geometry and the timer are
        /// set up later in PVTtest_Load; m_table is already bound by its field initializer before
        /// this body runs.
        /// </summary>
        public PVTtest()
        {
            this.InitializeComponent();
        }

        /// <summary>
        /// Draws the acceleration chart into an off-screen bitmap sized by m_nPageWidthPT and
        /// m_nPageHeightPT, then copies it onto the control at (0,0). Those fields stay zero until
        /// PVTtest_Load runs, and a Bitmap cannot be created with zero width, so Load must run
        /// before any paint.
        /// </summary>
        private void ATpic_Paint(object sender, PaintEventArgs e)
        {
            Bitmap image = new Bitmap(this.m_nPageWidthPT, this.m_nPageHeightPT);
            Graphics graphic = Graphics.FromImage(image);
            this.drawATLines(graphic);
            Graphics g = e.Graphics;
            g.DrawImage(image, 0, 0);
        }

        /// <summary>
        /// Writes zero into the card's position counter for every axis from 0 to m_totalAxisNum-1,
        /// checked or not. The listed type strings go to CardFunction.m_LTDMC and one other type
        /// goes to CardFunction.m_5480. The status grid shows the new position on the next timer
        /// tick.
        /// </summary>
        private void clearBtn_Click(object sender, EventArgs e)
        {
            if (this.m_cardNo == -1)
            {
                return;
            }
            ushort cardNo = (ushort) this.m_cardNo;
            for (int axis = 0; axis < this.m_totalAxisNum; axis++)
            {
                string cardType = this.m_cardType;
                if (cardType == "DMC3400" || cardType == "DMC3600" || cardType == "DMC3800" || cardType == "DMC3C00" || cardType == "DMC5600" || cardType == "DMC5400" || cardType == "DMC5800" || cardType == "DMC5C00" || cardType == "DMC3410" || cardType == "DMC5410" || cardType == "DMC5801" || cardType == "DMC5401")
                {
                    CardFunction.m_LTDMC.set_position(cardNo, (ushort) axis, 0);
                }
                if (cardType == "DMC5480")
                {
                    CardFunction.m_5480.set_position(cardNo, (ushort) axis, 0);
                }
            }
        }

        /// <summary>
        /// Empties all three point lists together, so they stay the same length. It then rebuilds
        /// the point grid, which leaves only the add row, and invalidates all three charts so they
        /// repaint with no points.
        /// </summary>
        private void clearData_Click(object sender, EventArgs e)
        {
            this.m_timeList.Clear();
            this.m_posList.Clear();
            this.m_speedList.Clear();
            this.creatDataDgv(this.dataDgv);
            this.reFreshUI();
            this.VTpic.Invalidate();
            this.PTpic.Invalidate();
            this.ATpic.Invalidate();
        }

        /// <summary>
        /// Rebuilds the point grid from the lists: row i holds i, then the time, position and speed
        /// at index i, with the index cell shaded. A read-only row whose first cell holds the
        /// translated add caption always comes last. The grid therefore has Count+1 rows with the
        /// add row at row index Count, which the mouse and Delete handlers rely on. With empty
        /// lists only that row remains.
        /// </summary>
        private void creatDataDgv(DataGridView dgv)
        {
            // Rows are cleared and the data source detached before rows are added by hand, because
            // a DataGridView does not accept manually added rows while it is bound to a data
            // source.
            dgv.Rows.Clear();
            dgv.DataSource = null;
            for (int i = 0; i < this.m_timeList.Count; i++)
            {
                DataGridViewRow dataGridViewRow = new DataGridViewRow();
                DataGridViewTextBoxCell cell = new DataGridViewTextBoxCell();
                cell.Style.BackColor = SystemColors.Control;
                // Stores i, the same number dataDgv_KeyDown reads back as the list index when this
                // row is deleted.
                cell.Value = i;
                dataGridViewRow.Cells.Add(cell);
                cell = new DataGridViewTextBoxCell();
                cell.Value = this.m_timeList[i];
                dataGridViewRow.Cells.Add(cell);
                cell = new DataGridViewTextBoxCell();
                cell.Value = this.m_posList[i];
                dataGridViewRow.Cells.Add(cell);
                cell = new DataGridViewTextBoxCell();
                cell.Value = this.m_speedList[i];
                dataGridViewRow.Cells.Add(cell);
                dgv.Rows.Add(dataGridViewRow);
            }
            DataGridViewRow addRow = new DataGridViewRow();
            addRow.ReadOnly = true;
            DataGridViewTextBoxCell addCell = new DataGridViewTextBoxCell();
            string addText = "添加";
            addCell.Value = "添加";
            addText = addCell.Value.ToString();
            // The caption is translated here, and dataDgv_CellValidating translates the same
            // source text the same way to recognise this row.
            GlobalVariables.g_LangManager.GetGridContext(addText, ref addText);
            addCell.Value = addText;
            addRow.Cells.Add(addCell);
            for (int j = 0; j < 3; j++)
            {
                addCell = new DataGridViewTextBoxCell();
                addCell.Value = "";
                addRow.Cells.Add(addCell);
            }
            dgv.Rows.Add(addRow);
        }

        /// <summary>
        /// Builds the parameter grid from m_table in two passes. The first pass finds rows whose
        /// 配置类型 is "0", takes their 轴数 as the axis count (at least 2), and inserts a caption column
        /// and a value column for each such row. The second pass turns rows with 配置类型 "11" into
        /// collapsible groups with child rows, or into single rows, each with one value cell per
        /// axis. Names are compared only after translation, so matching depends on the current
        /// language.
        /// </summary>
        private void creatpvtParamDgv(DataGridView dgv)
        {
            int axisCount = 2;
            string configName = this.Text;
            if (this.m_table.Rows.Count > 0)
            {
                foreach (DataRow row in this.m_table.Rows)
                {
                    string configType = row["配置类型"].ToString();
                    if (configType == "0")
                    {
                        string axisText = row["轴数"].ToString();
                        // int.Parse throws on a 轴数 that is not an integer, so each type-0 row must
                        // carry a number there. A value of 0 or 1 still yields two axes.
                        axisCount = int.Parse(axisText);
                        if (axisCount < 2)
                        {
                            axisCount = 2;
                        }
                        DataGridViewColumn item = new DataGridViewTextBoxColumn();
                        item.HeaderText = "参数项";
                        configName = item.HeaderText;
                        GlobalVariables.g_LangManager.GetGridContext(configName, ref configName);
                        item.HeaderText = configName;
                        item.SortMode = DataGridViewColumnSortMode.NotSortable;
                        // Widening the caption column also narrows the value column. If the
                        // caption column was 100 wide it becomes 105, and with the grid's width of
                        // 200 the value column gets 200 - 105 - 25 = 70.
                        item.Width += 5;
                        item.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                        item.DefaultCellStyle.BackColor = Color.LightGray;
                        int valueWidth = (dgv.Width - item.Width) - 25;
                        dgv.Columns.Insert(0, item);
                        item = new DataGridViewTextBoxColumn();
                        item.HeaderText = "";
                        item.Width = valueWidth;
                        item.SortMode = DataGridViewColumnSortMode.NotSortable;
                        item.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                        dgv.Columns.Insert(1, item);
                    }
                }
            }
            // Columns are kept and only rows are cleared; the data source is detached so rows can
            // be added by hand.
            dgv.Rows.Clear();
            dgv.DataSource = null;
            if (this.m_table.Rows.Count > 0)
            {
                foreach (DataRow groupRow in this.m_table.Rows)
                {
                    string groupType = groupRow["配置类型"].ToString();
                    string groupName = groupRow["配置名称"].ToString();
                    configName = groupName;
                    GlobalVariables.g_LangManager.GetGridContext(configName, ref configName);
                    groupName = configName;
                    string groupItem = groupRow["配置项"].ToString();
                    configName = groupItem;
                    GlobalVariables.g_LangManager.GetGridContext(configName, ref configName);
                    groupItem = configName;
                    string groupLevel = groupRow["级别"].ToString();
                    string groupAxis = groupRow["轴数"].ToString();
                    // A level-1 row with 轴数 "0" heads a collapsible group. The group starts
                    // collapsed and read-only, with a bold title from its translated 配置项. Its
                    // children are the level-2 rows that share its translated 配置名称.
                    if (((groupType == "11") && (groupLevel == "1")) && (groupAxis == "0"))
                    {
                        CollapseDataGridViewRow collapseRow = new CollapseDataGridViewRow();
                        collapseRow.DefaultCellStyle.BackColor = Color.LightGray;
                        collapseRow.IsCollapse = true;
                        DataGridViewTextBoxCell titleCell = new DataGridViewTextBoxCell();
                        titleCell.Value = groupItem;
                        Font font = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);
                        titleCell.Style.Font = font;
                        collapseRow.Cells.Add(titleCell);
                        collapseRow.ReadOnly = true;
                        foreach (DataRow itemRow in this.m_table.Rows)
                        {
                            string itemType = itemRow["配置类型"].ToString();
                            string itemName = itemRow["配置名称"].ToString();
                            configName = itemName;
                            GlobalVariables.g_LangManager.GetGridContext(configName, ref configName);
                            itemName = configName;
                            string itemTitle = itemRow["配置项"].ToString();
                            configName = itemTitle;
                            GlobalVariables.g_LangManager.GetGridContext(configName, ref configName);
                            itemTitle = configName;
                            string itemLevel = itemRow["级别"].ToString();
                            string itemAxis = itemRow["轴数"].ToString();
                            // Parsed for every row scanned, matching or not, so a non-integer 轴数
                            // anywhere in the table throws here.
                            int itemAxisNo = int.Parse(itemAxis);
                            // Only level-2 rows with 轴数 "1" start a child row, so each parameter
                            // yields one child row. The loop below then gathers that parameter's
                            // values for axes 1 to axisCount from rows with the matching 轴数.
                            if (((itemType == "11") && (itemName == groupName)) && ((itemLevel == "2") && (itemAxis == "1")))
                            {
                                DataGridViewRow subRow = new DataGridViewRow();
                                DataGridViewTextBoxCell subTitleCell = new DataGridViewTextBoxCell();
                                subTitleCell.Value = itemTitle;
                                subRow.Cells.Add(subTitleCell);
                                subTitleCell.ReadOnly = true;
                                // Cells are appended in axis order: for i = 1 and 2 the row gets
                                // the axis-1 value, then the axis-2 value. An axis with no
                                // matching row adds no cell, so any later values move one column
                                // left.
                                for (int i = 1; i <= axisCount; i++)
                                {
                                    foreach (DataRow valueRow in this.m_table.Rows)
                                    {
                                        string valueType = valueRow["配置类型"].ToString();
                                        string valueName = valueRow["配置名称"].ToString();
                                        configName = valueName;
                                        GlobalVariables.g_LangManager.GetGridContext(configName, ref configName);
                                        valueName = configName;
                                        string valueTitle = valueRow["配置项"].ToString();
                                        configName = valueTitle;
                                        GlobalVariables.g_LangManager.GetGridContext(configName, ref configName);
                                        valueTitle = configName;
                                        string valueLevel = valueRow["级别"].ToString();
                                        string configValue = valueRow["配置值"].ToString();
                                        configName = configValue;
                                        GlobalVariables.g_LangManager.GetGridContext(configName, ref configName);
                                        configValue = configName;
                                        string controlTypeText = valueRow["控件类型"].ToString();
                                        string content = valueRow["内容"].ToString();
                                        int controlType = int.Parse(controlTypeText);
                                        string valueAxisText = valueRow["轴数"].ToString();
                                        int valueAxis = int.Parse(valueAxisText);
                                        // A row supplies the value for axis i when its type,
                                        // translated 配置名称, translated 配置项 and level match the
                                        // child row, and its 轴数 equals i.
                                        if ((((valueType == "11") && (valueName == groupName)) && ((valueTitle == itemTitle) && (valueLevel == "2"))) && (valueAxis == i))
                                        {
                                            // 控件类型 chooses the cell kind. 1 gives a text cell
                                            // holding the translated 配置值, 2 a combo box, 3 a check
                                            // box, and 4 a button with no value. Any other number
                                            // adds no cell.
                                            switch (controlType)
                                            {
                                                case 1:
                                                {
                                                    DataGridViewTextBoxCell textCell = new DataGridViewTextBoxCell();
                                                    textCell.Value = configValue;
                                                    subRow.Cells.Add(textCell);
                                                    break;
                                                }
                                                case 2:
                                                {
                                                    DataGridViewComboBoxCell comboCell = new DataGridViewComboBoxCell();
                                                    char[] separator = new char[] { ';' };
                                                    // 内容 lists the combo choices separated by ';'. For
                                                    // example, "A;B;C" gives three items, each
                                                    // translated before it is added; the cell's value is
                                                    // the translated 配置值.
                                                    string[] options = content.Split(separator);
                                                    comboCell.Value = configValue;
                                                    for (int j = 0; j < options.Length; j++)
                                                    {
                                                        configName = options[j];
                                                        GlobalVariables.g_LangManager.GetGridContext(configName, ref configName);
                                                        options[j] = configName;
                                                        comboCell.Items.Add(options[j]);
                                                    }
                                                    subRow.Cells.Add(comboCell);
                                                    break;
                                                }
                                                case 3:
                                                {
                                                    DataGridViewCheckBoxCell checkCell = new DataGridViewCheckBoxCell();
                                                    checkCell.Value = true;
                                                    // Only the exact text "0" unchecks the box; any
                                                    // other 配置值, including an empty one, shows as
                                                    // checked. writeTable stores the reverse, True as
                                                    // "1" and False as "0".
                                                    if (configValue == "0")
                                                    {
                                                        checkCell.Value = false;
                                                    }
                                                    subRow.Cells.Add(checkCell);
                                                    break;
                                                }
                                                case 4:
                                                {
                                                    DataGridViewButtonCell buttonCell = new DataGridViewButtonCell();
                                                    subRow.Cells.Add(buttonCell);
                                                    break;
                                                }
                                                default:
                                                    break;
                                            }
                                        }
                                    }
                                }
                                collapseRow.Rows.Add(subRow);
                            }
                        }
                        dgv.Rows.Add(collapseRow);
                    }
                    // A level-1 row with 轴数 "1" becomes a single row that does not collapse. Its
                    // bold title cell is read-only, and its value cells come from level-1 rows
                    // with the same translated name and 配置项, one for each axis from 1 to
                    // axisCount.
                    if (((groupType == "11") && (groupLevel == "1")) && (groupAxis == "1"))
                    {
                        CollapseDataGridViewRow plainRow = new CollapseDataGridViewRow();
                        plainRow.IsCollapse = false;
                        DataGridViewTextBoxCell titleCell = new DataGridViewTextBoxCell();
                        titleCell.Value = groupItem;
                        Font boldFont = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);
                        titleCell.Style.Font = boldFont;
                        plainRow.Cells.Add(titleCell);
                        titleCell.ReadOnly = true;
                        for (int k = 1; k <= axisCount; k++)
                        {
                            foreach (DataRow valueRow in this.m_table.Rows)
                            {
                                string valueType = valueRow["配置类型"].ToString();
                                string valueName = valueRow["配置名称"].ToString();
                                configName = valueName;
                                GlobalVariables.g_LangManager.GetGridContext(configName, ref configName);
                                valueName = configName;
                                string valueTitle = valueRow["配置项"].ToString();
                                configName = valueTitle;
                                GlobalVariables.g_LangManager.GetGridContext(configName, ref configName);
                                valueTitle = configName;
                                string valueLevel = valueRow["级别"].ToString();
                                string configValue = valueRow["配置值"].ToString();
                                configName = configValue;
                                GlobalVariables.g_LangManager.GetGridContext(configName, ref configName);
                                configValue = configName;
                                string controlTypeText = valueRow["控件类型"].ToString();
                                string content = valueRow["内容"].ToString();
                                int controlType = int.Parse(controlTypeText);
                                string valueAxisText = valueRow["轴数"].ToString();
                                int valueAxis = int.Parse(valueAxisText);
                                // Unlike the group case, values are matched at level 1 against the
                                // row's own 配置项. The row that supplies the title therefore also
                                // supplies the axis-1 value.
                                if ((((valueType == "11") && (valueName == groupName)) && ((valueTitle == groupItem) && (valueLevel == "1"))) && (valueAxis == k))
                                {
                                    switch (controlType)
                                    {
                                        case 1:
                                        {
                                            DataGridViewTextBoxCell textCell = new DataGridViewTextBoxCell();
                                            textCell.Value = configValue;
                                            plainRow.Cells.Add(textCell);
                                            break;
                                        }
                                        case 2:
                                        {
                                            DataGridViewComboBoxCell comboCell = new DataGridViewComboBoxCell();
                                            char[] separator = new char[] { ';' };
                                            string[] options = content.Split(separator);
                                            comboCell.Value = configValue;
                                            for (int m = 0; m < options.Length; m++)
                                            {
                                                configName = options[m];
                                                GlobalVariables.g_LangManager.GetGridContext(configName, ref configName);
                                                options[m] = configName;
                                                comboCell.Items.Add(options[m]);
                                            }
                                            plainRow.Cells.Add(comboCell);
                                            break;
                                        }
                                        case 3:
                                        {
                                            DataGridViewCheckBoxCell checkCell = new DataGridViewCheckBoxCell();
                                            checkCell.Value = true;
                                            if (configValue == "0")
                                            {
                                                checkCell.Value = false;
                                            }
                                            plainRow.Cells.Add(checkCell);
                                            break;
                                        }
                                        case 4:
                                        {
                                            DataGridViewButtonCell buttonCell = new DataGridViewButtonCell();
                                            plainRow.Cells.Add(buttonCell);
                                            break;
                                        }
                                        default:
                                            break;
                                    }
                                }
                            }
                        }
                        dgv.Rows.Add(plainRow);
                    }
                }
            }
        }

        /// <summary>
        /// Builds the status grid: a caption column, one column per axis headed #0, #1 and so on,
        /// and two rows for current position and current speed, with every value cell set to 0.
        /// workTimer_Tick parses row 0 as positions and row 1 as speeds, so this row order and the
        /// numeric starting values must be kept.
        /// </summary>
        private void creatpvtStatusDgv(DataGridView dgv)
        {
            new List<string>();
            int axisCount = 2;
            string text = this.Text;
            if (this.m_table.Rows.Count > 0)
            {
                foreach (DataRow row in this.m_table.Rows)
                {
                    string configType = row["配置类型"].ToString();
                    if (configType == "0")
                    {
                        string axisText = row["轴数"].ToString();
                        axisCount = int.Parse(axisText);
                        if (axisCount < 2)
                        {
                            axisCount = 2;
                        }
                        DataGridViewColumn item = new DataGridViewTextBoxColumn();
                        item.HeaderText = "轴信息";
                        text = item.HeaderText;
                        GlobalVariables.g_LangManager.GetGridContext(text, ref text);
                        item.HeaderText = text;
                        item.SortMode = DataGridViewColumnSortMode.NotSortable;
                        item.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                        item.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                        // The width left after the caption column and 25 pixels is split evenly
                        // among the axes. With the grid's width of 506 and a caption column 100
                        // wide, each of two axis columns gets (506 - 100 - 25) / 2 = 190, using
                        // integer division.
                        int valueWidth = (dgv.Width - item.Width) - 25;
                        dgv.Columns.Insert(0, item);
                        for (int i = 0; i < axisCount; i++)
                        {
                            item = new DataGridViewTextBoxColumn();
                            item.HeaderText = "#" + i.ToString();
                            item.Width = valueWidth / axisCount;
                            item.SortMode = DataGridViewColumnSortMode.NotSortable;
                            item.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                            item.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                            dgv.Columns.Insert(i + 1, item);
                        }
                    }
                }
            }
            dgv.Rows.Clear();
            dgv.DataSource = null;
            DataGridViewRow positionRow = new DataGridViewRow();
            DataGridViewTextBoxCell cell = new DataGridViewTextBoxCell();
            cell.Value = "当前位置(pulse)";
            text = cell.Value.ToString();
            GlobalVariables.g_LangManager.GetGridContext(text, ref text);
            cell.Value = text;
            positionRow.Cells.Add(cell);
            for (int j = 0; j < this.m_totalAxisNum; j++)
            {
                cell = new DataGridViewTextBoxCell();
                cell.Value = 0;
                positionRow.Cells.Add(cell);
            }
            dgv.Rows.Add(positionRow);
            DataGridViewRow speedRow = new DataGridViewRow();
            DataGridViewTextBoxCell speedCell = new DataGridViewTextBoxCell();
            speedCell.Value = "当前速度(p/s)";
            text = speedCell.Value.ToString();
            GlobalVariables.g_LangManager.GetGridContext(text, ref text);
            speedCell.Value = text;
            speedRow.Cells.Add(speedCell);
            for (int k = 0; k < this.m_totalAxisNum; k++)
            {
                speedCell = new DataGridViewTextBoxCell();
                speedCell.Value = 0;
                speedRow.Cells.Add(speedCell);
            }
            dgv.Rows.Add(speedRow);
            dgv.ClearSelection();
        }

        /// <summary>
        /// A left click on the add row, whose index equals the point count, appends a point and
        /// rebuilds the grid. The new time is the last time plus one: after times 0 and 2.5 the new
        /// point is at 3.5, which keeps the list strictly increasing. The first point starts at
        /// time 0, and position and speed start at 0. EndEdit runs first so any open cell is
        /// validated before the rebuild.
        /// </summary>
        private void dataDgv_CellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {
            if ((e.Button == MouseButtons.Left) && (e.RowIndex == this.m_timeList.Count))
            {
                this.dataDgv.EndEdit();
                double item = 0.0;
                if (this.m_timeList.Count > 0)
                {
                    item = this.m_timeList[this.m_timeList.Count - 1] + 1.0;
                }
                this.m_timeList.Add(item);
                this.m_posList.Add(0);
                this.m_speedList.Add(0.0);
                this.creatDataDgv(this.dataDgv);
            }
        }

        /// <summary>
        /// Checks an edited point cell before the grid accepts it and writes the parsed value
        /// straight into the matching list. Column 1 must parse as double, column 2 as int and
        /// column 3 as double; text that does not parse cancels validation and reverts the cell.
        /// All three charts are invalidated at the end so they redraw with the new value.
        /// </summary>
        private void dataDgv_CellValidating(object sender, DataGridViewCellValidatingEventArgs e)
        {
            string firstCell = this.dataDgv.CurrentRow.Cells[0].Value.ToString();
            string addText = "添加";
            GlobalVariables.g_LangManager.GetGridContext(addText, ref addText);
            // The add row holds no data, so its cells are not checked.
            if (firstCell == addText)
            {
                return;
            }
            double doubleValue = 0.0;
            int intValue = 0;
            // Rows past the end of the lists have no point behind them and are skipped.
            if (e.RowIndex >= this.m_timeList.Count)
            {
                return;
            }
            if (e.ColumnIndex == 1)
            {
                if (double.TryParse(e.FormattedValue.ToString(), out doubleValue))
                {
                    e.Cancel = false;
                    double oldTime = this.m_timeList[e.RowIndex];
                    this.m_timeList[e.RowIndex] = doubleValue;
                    // The new time is stored first, then the whole list is scanned for any entry
                    // not greater than the one before it. Example: with times 1, 2, 3 and row 1
                    // set to 3.5, the scan fails at index 2 because 3 <= 3.5. The old value 2 is
                    // restored, a message is shown and the edit is cancelled.
                    if (this.m_timeList.Count > 1)
                    {
                        for (int i = 1; i < this.m_timeList.Count; i++)
                        {
                            if (this.m_timeList[i] <= this.m_timeList[i - 1])
                            {
                                this.m_timeList[e.RowIndex] = oldTime;
                                string message = "时间值要递增排列";
                                string caption = "提示";
                                GlobalVariables.g_LangManager.GetPromptContext(message, ref message);
                                GlobalVariables.g_LangManager.GetPromptContext(caption, ref caption);
                                MessageBox.Show(message, caption);
                                this.dataDgv.CancelEdit();
                                break;
                            }
                        }
                    }
                }
                else
                {
                    e.Cancel = true;
                    this.dataDgv.CancelEdit();
                }
            }
            if (e.ColumnIndex == 2)
            {
                if (int.TryParse(e.FormattedValue.ToString(), out intValue))
                {
                    e.Cancel = false;
                    this.m_posList[e.RowIndex] = intValue;
                }
                else
                {
                    e.Cancel = true;
                    this.dataDgv.CancelEdit();
                }
            }
            if (e.ColumnIndex == 3)
            {
                if (double.TryParse(e.FormattedValue.ToString(), out doubleValue))
                {
                    e.Cancel = false;
                    this.m_speedList[e.RowIndex] = doubleValue;
                }
                else
                {
                    e.Cancel = true;
                    this.dataDgv.CancelEdit();
                }
            }
            this.VTpic.Invalidate();
            this.PTpic.Invalidate();
            this.ATpic.Invalidate();
        }

        private void dataDgv_CellValueChanged(object sender, DataGridViewCellEventArgs e)
        {
            // Copies a changed grid cell back into the list for its column once there are points.
            // It uses double.Parse and int.Parse, so it relies on CellValidating having already
            // rejected text that does not parse.
            if (this.m_timeList.Count > 0)
            {
                if (e.ColumnIndex == 1)
                {
                    this.m_timeList[e.RowIndex] = double.Parse(this.dataDgv.Rows[e.RowIndex].Cells[e.ColumnIndex].Value.ToString());
                }
                if (e.ColumnIndex == 2)
                {
                    this.m_posList[e.RowIndex] = int.Parse(this.dataDgv.Rows[e.RowIndex].Cells[e.ColumnIndex].Value.ToString());
                }
                if (e.ColumnIndex == 3)
                {
                    this.m_speedList[e.RowIndex] = double.Parse(this.dataDgv.Rows[e.RowIndex].Cells[e.ColumnIndex].Value.ToString());
                }
            }
        }

        /// <summary>
        /// Delete removes the point of the current row from all three lists, rebuilds the grid and
        /// moves focus to the axis group box. The index comes from the row's first cell, which
        /// creatDataDgv set to the row number. Delete on the add row does nothing, and Return is
        /// passed over.
        /// </summary>
        private void dataDgv_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return)
            {
                if (e.KeyCode == Keys.Delete)
                {
                    if (this.dataDgv.CurrentRow.Index >= this.m_timeList.Count)
                    {
                        return;
                    }
                    int index = int.Parse(this.dataDgv.CurrentRow.Cells[0].Value.ToString());
                    if (this.m_timeList.Count > 0)
                    {
                        this.m_timeList.RemoveAt(index);
                        this.m_posList.RemoveAt(index);
                        this.m_speedList.RemoveAt(index);
                        this.dataDgv.ClearSelection();
                        this.creatDataDgv(this.dataDgv);
                        this.axisSelGroup.Focus();
                    }
                }
            }
        }

        /// <summary>
        /// When disposing explicitly, releases the container that owns the timer, then lets the
        /// base control release the rest.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (this.components != null))
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Sends the point table to the card for every checked axis. It reads the motion mode and
        /// the start and stop speeds from the PVT rows of m_table, copies the lists into arrays,
        /// and calls the table function that matches the mode. A start or stop speed that will not
        /// convert shows a message and sends nothing. A nonzero result reports the error code; zero
        /// reports success.
        /// </summary>
        private void downloadBtn_Click(object sender, EventArgs e)
        {
            if (this.m_cardNo == -1)
            {
                return;
            }
            ushort cardNo = (ushort) this.m_cardNo;
            int mode = 0;
            double staSpeed = 0.0;
            double stopSpeed = 0.0;
            if (this.m_table.Rows.Count > 0)
            {
                foreach (DataRow row in this.m_table.Rows)
                {
                    string configType = row["配置类型"].ToString();
                    string configName = row["配置名称"].ToString();
                    string configItem = row["配置项"].ToString();
                    string configValue = row["配置值"].ToString();
                    string axisText = row["轴数"].ToString();
                    int axis = int.Parse(axisText);
                    // The mode strings map as PTT to 0, PVT to 1, PVTS to 2 and PTS to 3; if no
                    // row sets the mode it stays 0. The three draw methods repeat this mapping, so
                    // the chart preview follows the same mode as the download.
                    if (((configType == "11") && (configName == "PVT参数")) && (configItem == "PVT运动模式"))
                    {
                        if (configValue == "PTT")
                        {
                            mode = 0;
                        }
                        if (configValue == "PVT")
                        {
                            mode = 1;
                        }
                        if (configValue == "PVTS")
                        {
                            mode = 2;
                        }
                        if (configValue == "PTS")
                        {
                            mode = 3;
                        }
                    }
                    if (((configType == "11") && (configName == "PVT参数")) && (configItem == "PVT起始速度(p/s)"))
                    {
                        try
                        {
                            staSpeed = Convert.ToDouble(configValue);
                        }
                        catch
                        {
                            string message = "参数输入错误";
                            string caption = "提示";
                            GlobalVariables.g_LangManager.GetPromptContext(message, ref message);
                            GlobalVariables.g_LangManager.GetPromptContext(caption, ref caption);
                            MessageBox.Show(configItem + message, caption);
                            return;
                        }
                    }
                    if (((configType == "11") && (configName == "PVT参数")) && (configItem == "PVT停止速度(p/s)"))
                    {
                        try
                        {
                            stopSpeed = Convert.ToDouble(configValue);
                        }
                        catch
                        {
                            string message = "参数输入错误";
                            string caption = "提示";
                            GlobalVariables.g_LangManager.GetPromptContext(message, ref message);
                            GlobalVariables.g_LangManager.GetPromptContext(caption, ref caption);
                            MessageBox.Show(configItem + message, caption);
                            return;
                        }
                    }
                }
            }
            // All arrays are copied from the lists with the same length, count, which is also
            // passed as the table length.
            int count = this.m_timeList.Count;
            double[] times = new double[count];
            int[] positions = new int[count];
            double[] speeds = new double[count];
            for (int i = 0; i < count; i++)
            {
                times[i] = this.m_timeList[i];
                positions[i] = this.m_posList[i];
                speeds[i] = this.m_speedList[i];
            }
            string cardType = this.m_cardType;
            // Only the listed card types take part in the download; for any other type no card
            // call is made.
            bool isDmcCard = cardType == "DMC3400" || cardType == "DMC3600" || cardType == "DMC3800" || cardType == "DMC3C00" || cardType == "DMC5600" || cardType == "DMC5400" || cardType == "DMC5800" || cardType == "DMC5C00" || cardType == "DMC3410" || cardType == "DMC5410" || cardType == "DMC5801" || cardType == "DMC5401";
            int result = 0;
            // Mode 0 sends times and positions. Modes 1 and 3 also send the speed column. Mode 2
            // sends times and positions together with the start and stop speeds from the table in
            // place of the speed column.
            switch (mode)
            {
                case 0:
                    for (int j = 0; j < this.m_totalAxisNum; j++)
                    {
                        ushort axis = (ushort) j;
                        uint length = (uint) count;
                        if (this.m_axisCheck[j].Checked && isDmcCard)
                        {
                            result = CardFunction.m_LTDMC.PttTable(cardNo, axis, length, times, positions);
                        }
                    }
                    break;

                case 1:
                    for (int k = 0; k < this.m_totalAxisNum; k++)
                    {
                        ushort axis = (ushort) k;
                        uint length = (uint) count;
                        if (this.m_axisCheck[k].Checked && isDmcCard)
                        {
                            result = CardFunction.m_LTDMC.PvtTable(cardNo, axis, length, times, positions, speeds);
                        }
                    }
                    break;

                case 2:
                    for (int m = 0; m < this.m_totalAxisNum; m++)
                    {
                        ushort axis = (ushort) m;
                        uint length = (uint) count;
                        if (this.m_axisCheck[m].Checked && isDmcCard)
                        {
                            result = CardFunction.m_LTDMC.PvtsTable(cardNo, axis, length, times, positions, staSpeed, stopSpeed);
                        }
                    }
                    break;

                case 3:
                    for (int n = 0; n < this.m_totalAxisNum; n++)
                    {
                        ushort axis = (ushort) n;
                        uint length = (uint) count;
                        if (this.m_axisCheck[n].Checked && isDmcCard)
                        {
                            result = CardFunction.m_LTDMC.PtsTable(cardNo, axis, length, times, positions, speeds);
                        }
                    }
                    break;
            }
            if (result != 0)
            {
                string message = "数据下载错误，错误代码:";
                string caption = "提示";
                GlobalVariables.g_LangManager.GetPromptContext(message, ref message);
                GlobalVariables.g_LangManager.GetPromptContext(caption, ref caption);
                MessageBox.Show(message + result.ToString(), caption);
            }
            else
            {
                string message = "数据下载成功";
                string caption = "提示";
                GlobalVariables.g_LangManager.GetPromptContext(message, ref message);
                GlobalVariables.g_LangManager.GetPromptContext(caption, ref caption);
                MessageBox.Show(message, caption);
            }
        }

        private void dataList_Click(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// A right-button press moves focus to this control.
        /// </summary>
        private void dataList_MouseDown(object sender, MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Right)
            {
                this.Focus();
            }
        }

        /// <summary>
        /// Draws the acceleration chart. It reads the mode and the start and stop speeds from
        /// m_table the same way downloadBtn_Click does, then loads the points into the PVT class's
        /// table for that mode. get_PvtTable then samples time, position, speed and acceleration,
        /// and the acceleration samples are plotted against time over a 5 by 5 grid. drawPTLines
        /// and drawVTLines repeat this sequence and differ only in the series they plot and the
        /// page fields they use.
        /// </summary>
        private void drawATLines(Graphics graphic)
        {
            int mode = 0;
            double staSpeed = 0.0;
            double stopSpeed = 0.0;
            if (this.m_table.Rows.Count > 0)
            {
                foreach (DataRow row in this.m_table.Rows)
                {
                    string configType = row["配置类型"].ToString();
                    string configName = row["配置名称"].ToString();
                    string configItem = row["配置项"].ToString();
                    string configValue = row["配置值"].ToString();
                    string axisText = row["轴数"].ToString();
                    int axis = int.Parse(axisText);
                    if (((configType == "11") && (configName == "PVT参数")) && (configItem == "PVT运动模式"))
                    {
                        if (configValue == "PTT")
                        {
                            mode = 0;
                        }
                        if (configValue == "PVT")
                        {
                            mode = 1;
                        }
                        if (configValue == "PVTS")
                        {
                            mode = 2;
                        }
                        if (configValue == "PTS")
                        {
                            mode = 3;
                        }
                    }
                    // A bad start or stop speed shows a message and returns before anything is
                    // drawn. Because this runs from a paint handler, every paint that reaches this
                    // point shows the message again.
                    if (((configType == "11") && (configName == "PVT参数")) && (configItem == "PVT起始速度(p/s)"))
                    {
                        try
                        {
                            staSpeed = Convert.ToDouble(configValue);
                        }
                        catch
                        {
                            string message = "参数输入错误";
                            string caption = "提示";
                            GlobalVariables.g_LangManager.GetPromptContext(message, ref message);
                            GlobalVariables.g_LangManager.GetPromptContext(caption, ref caption);
                            MessageBox.Show(configItem + message, caption);
                            return;
                        }
                    }
                    if (((configType == "11") && (configName == "PVT参数")) && (configItem == "PVT停止速度(p/s)"))
                    {
                        try
                        {
                            stopSpeed = Convert.ToDouble(configValue);
                        }
                        catch
                        {
                            string message = "参数输入错误";
                            string caption = "提示";
                            GlobalVariables.g_LangManager.GetPromptContext(message, ref message);
                            GlobalVariables.g_LangManager.GetPromptContext(caption, ref caption);
                            MessageBox.Show(configItem + message, caption);
                            return;
                        }
                    }
                }
            }
            // sampleCount sets how many samples are requested and scanned. The buffers are 1024
            // long, so sampleCount must stay at most 1024.
            int pointCount = this.m_timeList.Count;
            uint minTime = 0;
            uint maxTime = 0;
            uint sampleCount = 1000;
            double[] timeSamples = new double[1024];
            double[] posSamples = new double[1024];
            double[] speedSamples = new double[1024];
            double[] accSamples = new double[1024];
            uint[] times = new uint[pointCount];
            int[] positions = new int[pointCount];
            double[] speeds = new double[pointCount];
            for (int i = 0; i < pointCount; i++)
            {
                // Times are cast to uint here, which drops the fraction: 2.7 becomes 2. The
                // preview therefore works with whole-number times, while the download sends the
                // double values.
                times[i] = (uint) this.m_timeList[i];
                positions[i] = this.m_posList[i];
                speeds[i] = this.m_speedList[i];
            }
            uint length = (uint) pointCount;
            // minTime and maxTime start at 0 and are widened by each point's time; they bound the
            // window passed to get_PvtTable.
            for (int j = 0; j < this.m_timeList.Count; j++)
            {
                minTime = Math.Min((uint) this.m_timeList[j], minTime);
                maxTime = Math.Max((uint) this.m_timeList[j], maxTime);
            }
            // With no points, no PVT call is made and the sample buffers stay all zero. The scales
            // below then keep whatever value the last drawing set.
            if (this.m_timeList.Count > 0)
            {
                switch (mode)
                {
                    // Mode 0 passes per-point differences instead of absolute values. Times 0, 2,
                    // 5 become steps 0, 2, 3, and positions 0, 100, 400 become 0, 100, 300; the
                    // first entry keeps its absolute value.
                    case 0:
                    {
                        uint[] timeSteps = new uint[pointCount];
                        int[] posSteps = new int[pointCount];
                        timeSteps[0] = times[0];
                        posSteps[0] = positions[0];
                        for (int k = 1; k < pointCount; k++)
                        {
                            timeSteps[k] = times[k] - times[k - 1];
                            posSteps[k] = positions[k] - positions[k - 1];
                        }
                        PVT.PtTable(length, timeSteps, posSteps);
                        // The last argument of get_PvtTable depends on the mode: 1 after PtTable,
                        // 0 after PvtTable and PvtTableComplete, and 2 after PvtTablePercent.
                        PVT.get_PvtTable(sampleCount, minTime, maxTime, timeSamples, posSamples, speedSamples, accSamples, 1);
                        break;
                    }
                    case 1:
                        PVT.PvtTable(length, times, positions, speeds);
                        PVT.get_PvtTable(sampleCount, minTime, maxTime, timeSamples, posSamples, speedSamples, accSamples, 0);
                        break;

                    case 2:
                        PVT.PvtTableComplete((ushort) length, times, positions, staSpeed, stopSpeed);
                        PVT.get_PvtTable(sampleCount, minTime, maxTime, timeSamples, posSamples, speedSamples, accSamples, 0);
                        break;

                    case 3:
                        PVT.PvtTablePercent(length, times, positions, speeds);
                        PVT.get_PvtTable(sampleCount, minTime, maxTime, timeSamples, posSamples, speedSamples, accSamples, 2);
                        break;
                }
            }
            double maxTimeSample = 0.0;
            double valueRange = 0.0;
            double minPos = 0.0;
            double maxPos = 0.0;
            double minSpeed = 0.0;
            double maxSpeed = 0.0;
            double minAcc = 0.0;
            double maxAcc = 0.0;
            // Each minimum and maximum starts at 0, so every range includes zero: samples between
            // 200 and 500 give a range of 0 to 500.
            for (int m = 0; m < sampleCount; m++)
            {
                maxTimeSample = Math.Max(timeSamples[m], maxTimeSample);
                minPos = Math.Min(posSamples[m], minPos);
                maxPos = Math.Max(posSamples[m], maxPos);
                minSpeed = Math.Min(speedSamples[m], minSpeed);
                maxSpeed = Math.Max(speedSamples[m], maxSpeed);
                minAcc = Math.Min(accSamples[m], minAcc);
                maxAcc = Math.Max(accSamples[m], maxAcc);
            }
            // The horizontal origin is the smallest point time. The vertical origin and the top
            // label are the truncated acceleration extremes, and the range spans from the smallest
            // to the largest sample.
            int originX = (int) minTime;
            int originY = (int) minAcc;
            int topValue = (int) maxAcc;
            valueRange = maxAcc - minAcc;
            if (this.m_timeList.Count > 0)
            {
                // Value per pixel. If the largest sampled time is 6 and the plot is 324 pixels
                // wide, one pixel stands for 6 / 324 ≈ 0.0185.
                this.m_xScale = maxTimeSample / this.m_duPageWidthAT;
                this.m_yScale = valueRange / this.m_duPageHeightAT;
            }
            // A zero scale on either axis, as when every sample is equal, would make the plotting
            // divisions below divide by zero, so both scales are reset to 1.
            if ((this.m_xScale == 0.0) || (this.m_yScale == 0.0))
            {
                this.m_xScale = 1.0;
                this.m_yScale = 1.0;
            }
            // Five equal steps give six grid lines each way. With the 324 by 120 plot area, the
            // steps are 64.8 and 24 pixels.
            double stepX = this.m_duPageWidthAT / 5.0;
            double stepY = this.m_duPageHeightAT / 5.0;
            Pen pen = new Pen(Color.White, 1f);
            string s = "0";
            Font font = new Font("宋体", 8f);
            SolidBrush brush = new SolidBrush(Color.Yellow);
            // Each pass draws one horizontal and one vertical grid line with their labels. The
            // left label counts down from the top: the pixel offset times the value scale, rounded
            // half away from zero, is subtracted from topValue. Example: offset 24 at scale 2.53
            // gives 60.72, which rounds to 61, so the label is topValue - 61.
            for (int n = 0; n <= 5; n++)
            {
                int offsetX = (int) (stepX * n);
                int offsetY = (int) (stepY * n);
                double scaled = offsetY * this.m_yScale;
                double fraction = scaled - ((int) scaled);
                int rounded = (int) scaled;
                if (scaled >= 0.0)
                {
                    if (Math.Abs(fraction) >= 0.5)
                    {
                        rounded++;
                    }
                }
                else if (Math.Abs(fraction) >= 0.5)
                {
                    rounded--;
                }
                int label = topValue - rounded;
                s = label.ToString();
                graphic.DrawLine(pen, new Point((int) this.m_duPageLeftAT, ((int) this.m_duPageTopAT) + offsetY), new Point((int) this.m_duPageRightAT, (int) (this.m_duPageTopAT + offsetY)));
                // Labels sit 20 pixels left of the plot's left edge, inside the 20-pixel margin
                // that Load leaves.
                graphic.DrawString(s, font, brush, ((float) this.m_duPageLeftAT) - 20f, (float) (this.m_duPageTopAT + offsetY));
                scaled = offsetX * this.m_xScale;
                fraction = scaled - ((int) scaled);
                rounded = (int) scaled;
                if (scaled >= 0.0)
                {
                    if (Math.Abs(fraction) >= 0.5)
                    {
                        rounded++;
                    }
                }
                else if (Math.Abs(fraction) >= 0.5)
                {
                    rounded--;
                }
                // The time label adds the rounded offset to originX. The step 64.8 truncates to 64
                // pixels; at scale 0.0185 that is 1.18, which rounds to 1, so the label is originX
                // + 1.
                label = originX + rounded;
                s = label.ToString();
                graphic.DrawLine(pen, new Point((int) (this.m_duPageLeftAT + offsetX), (int) this.m_duPageTopAT), new Point((int) (this.m_duPageLeftAT + offsetX), (int) this.m_duPageBottomAT));
                graphic.DrawString(s, font, brush, (float) ((this.m_duPageLeftAT + offsetX) + 5.0), (float) this.m_duPageBottomAT);
            }
            Pen pen2 = new Pen(Color.LimeGreen, 1f);
            // This chart draws a curve only once at least two points exist. Consecutive samples
            // are joined by straight segments.
            if (this.m_timeList.Count > 1)
            {
                for (int k = 0; k < sampleCount; k++)
                {
                    double x = (timeSamples[k] - originX) / this.m_xScale;
                    // Each sample maps to x = left + (t - originX) / xScale and y = bottom - (a -
                    // originY) / yScale, so larger values sit higher. Example: with a range of 0
                    // to 500 over 120 pixels (scale ≈ 4.17), a sample of 250 lands 60 pixels above
                    // the bottom, at y = 130 - 60 = 70.
                    double y = (accSamples[k] - originY) / this.m_yScale;
                    Point current = new Point();
                    Point previous = new Point();
                    current.X = (int) (this.m_duPageLeftAT + x);
                    current.Y = (int) (this.m_duPageBottomAT - y);
                    if (k > 0)
                    {
                        double prevX = (timeSamples[k - 1] - originX) / this.m_xScale;
                        double prevY = (accSamples[k - 1] - originY) / this.m_yScale;
                        previous.X = (int) (this.m_duPageLeftAT + prevX);
                        previous.Y = (int) (this.m_duPageBottomAT - prevY);
                        graphic.DrawLine(pen2, previous, current);
                    }
                }
            }
        }

        /// <summary>
        /// Same sequence as drawATLines, but it plots the position samples in PTpic using the PT
        /// page fields.
        /// </summary>
        private void drawPTLines(Graphics graphic)
        {
            int mode = 0;
            double staSpeed = 0.0;
            double stopSpeed = 0.0;
            if (this.m_table.Rows.Count > 0)
            {
                foreach (DataRow row in this.m_table.Rows)
                {
                    string configType = row["配置类型"].ToString();
                    string configName = row["配置名称"].ToString();
                    string configItem = row["配置项"].ToString();
                    string configValue = row["配置值"].ToString();
                    string axisText = row["轴数"].ToString();
                    int axis = int.Parse(axisText);
                    if (((configType == "11") && (configName == "PVT参数")) && (configItem == "PVT运动模式"))
                    {
                        if (configValue == "PTT")
                        {
                            mode = 0;
                        }
                        if (configValue == "PVT")
                        {
                            mode = 1;
                        }
                        if (configValue == "PVTS")
                        {
                            mode = 2;
                        }
                        if (configValue == "PTS")
                        {
                            mode = 3;
                        }
                    }
                    if (((configType == "11") && (configName == "PVT参数")) && (configItem == "PVT起始速度(p/s)"))
                    {
                        try
                        {
                            staSpeed = Convert.ToDouble(configValue);
                        }
                        catch
                        {
                            string message = "参数输入错误";
                            string caption = "提示";
                            GlobalVariables.g_LangManager.GetPromptContext(message, ref message);
                            GlobalVariables.g_LangManager.GetPromptContext(caption, ref caption);
                            MessageBox.Show(configItem + message, caption);
                            return;
                        }
                    }
                    if (((configType == "11") && (configName == "PVT参数")) && (configItem == "PVT停止速度(p/s)"))
                    {
                        try
                        {
                            stopSpeed = Convert.ToDouble(configValue);
                        }
                        catch
                        {
                            string message = "参数输入错误";
                            string caption = "提示";
                            GlobalVariables.g_LangManager.GetPromptContext(message, ref message);
                            GlobalVariables.g_LangManager.GetPromptContext(caption, ref caption);
                            MessageBox.Show(configItem + message, caption);
                            return;
                        }
                    }
                }
            }
            int pointCount = this.m_timeList.Count;
            uint minTime = 0;
            uint maxTime = 0;
            uint sampleCount = 1000;
            double[] timeSamples = new double[1024];
            double[] posSamples = new double[1024];
            double[] speedSamples = new double[1024];
            double[] accSamples = new double[1024];
            uint[] times = new uint[pointCount];
            int[] positions = new int[pointCount];
            double[] speeds = new double[pointCount];
            for (int i = 0; i < pointCount; i++)
            {
                times[i] = (uint) this.m_timeList[i];
                positions[i] = this.m_posList[i];
                speeds[i] = this.m_speedList[i];
            }
            uint length = (uint) pointCount;
            for (int j = 0; j < this.m_timeList.Count; j++)
            {
                minTime = Math.Min((uint) this.m_timeList[j], minTime);
                maxTime = Math.Max((uint) this.m_timeList[j], maxTime);
            }
            if (this.m_timeList.Count > 0)
            {
                switch (mode)
                {
                    case 0:
                    {
                        uint[] timeSteps = new uint[pointCount];
                        int[] posSteps = new int[pointCount];
                        timeSteps[0] = times[0];
                        posSteps[0] = positions[0];
                        for (int k = 1; k < pointCount; k++)
                        {
                            timeSteps[k] = times[k] - times[k - 1];
                            posSteps[k] = positions[k] - positions[k - 1];
                        }
                        PVT.PtTable(length, timeSteps, posSteps);
                        PVT.get_PvtTable(sampleCount, minTime, maxTime, timeSamples, posSamples, speedSamples, accSamples, 1);
                        break;
                    }
                    case 1:
                        PVT.PvtTable(length, times, positions, speeds);
                        PVT.get_PvtTable(sampleCount, minTime, maxTime, timeSamples, posSamples, speedSamples, accSamples, 0);
                        break;

                    case 2:
                        PVT.PvtTableComplete((ushort) length, times, positions, staSpeed, stopSpeed);
                        PVT.get_PvtTable(sampleCount, minTime, maxTime, timeSamples, posSamples, speedSamples, accSamples, 0);
                        break;

                    case 3:
                        PVT.PvtTablePercent(length, times, positions, speeds);
                        PVT.get_PvtTable(sampleCount, minTime, maxTime, timeSamples, posSamples, speedSamples, accSamples, 2);
                        break;
                }
            }
            double maxTimeSample = 0.0;
            double valueRange = 0.0;
            double minPos = 0.0;
            double maxPos = 0.0;
            double minSpeed = 0.0;
            double maxSpeed = 0.0;
            double minAcc = 0.0;
            double maxAcc = 0.0;
            for (int m = 0; m < sampleCount; m++)
            {
                maxTimeSample = Math.Max(timeSamples[m], maxTimeSample);
                minPos = Math.Min(posSamples[m], minPos);
                maxPos = Math.Max(posSamples[m], maxPos);
                minSpeed = Math.Min(speedSamples[m], minSpeed);
                maxSpeed = Math.Max(speedSamples[m], maxSpeed);
                minAcc = Math.Min(accSamples[m], minAcc);
                maxAcc = Math.Max(accSamples[m], maxAcc);
            }
            int originX = (int) minTime;
            // The vertical origin, top label and range use the position extremes here instead of
            // the acceleration extremes.
            int originY = (int) minPos;
            int topValue = (int) maxPos;
            valueRange = maxPos - minPos;
            if (this.m_timeList.Count > 0)
            {
                // With the PT plot area of 324 by 120 and sampled positions from 0 to 1200, each
                // vertical pixel stands for 1200 / 120 = 10 pulses.
                this.m_xScale = maxTimeSample / this.m_duPageWidthPT;
                this.m_yScale = valueRange / this.m_duPageHeightPT;
            }
            if ((this.m_xScale == 0.0) || (this.m_yScale == 0.0))
            {
                this.m_xScale = 1.0;
                this.m_yScale = 1.0;
            }
            double stepX = this.m_duPageWidthPT / 5.0;
            double stepY = this.m_duPageHeightPT / 5.0;
            Pen pen = new Pen(Color.White, 1f);
            string s = "0";
            Font font = new Font("宋体", 8f);
            SolidBrush brush = new SolidBrush(Color.Yellow);
            for (int n = 0; n <= 5; n++)
            {
                int offsetX = (int) (stepX * n);
                int offsetY = (int) (stepY * n);
                double scaled = offsetY * this.m_yScale;
                double fraction = scaled - ((int) scaled);
                int rounded = (int) scaled;
                if (scaled >= 0.0)
                {
                    if (Math.Abs(fraction) >= 0.5)
                    {
                        rounded++;
                    }
                }
                else if (Math.Abs(fraction) >= 0.5)
                {
                    rounded--;
                }
                int label = topValue - rounded;
                s = label.ToString();
                graphic.DrawLine(pen, new Point((int) this.m_duPageLeftPT, ((int) this.m_duPageTopPT) + offsetY), new Point((int) this.m_duPageRightPT, (int) (this.m_duPageTopPT + offsetY)));
                graphic.DrawString(s, font, brush, ((float) this.m_duPageLeftPT) - 20f, (float) (this.m_duPageTopPT + offsetY));
                scaled = offsetX * this.m_xScale;
                fraction = scaled - ((int) scaled);
                rounded = (int) scaled;
                if (scaled >= 0.0)
                {
                    if (Math.Abs(fraction) >= 0.5)
                    {
                        rounded++;
                    }
                }
                else if (Math.Abs(fraction) >= 0.5)
                {
                    rounded--;
                }
                label = originX + rounded;
                s = label.ToString();
                graphic.DrawLine(pen, new Point((int) (this.m_duPageLeftPT + offsetX), (int) this.m_duPageTopPT), new Point((int) (this.m_duPageLeftPT + offsetX), (int) this.m_duPageBottomPT));
                graphic.DrawString(s, font, brush, (float) ((this.m_duPageLeftPT + offsetX) + 5.0), (float) this.m_duPageBottomPT);
            }
            Pen pen2 = new Pen(Color.LimeGreen, 1f);
            // As in the acceleration chart, the curve needs at least two points.
            if (this.m_timeList.Count > 1)
            {
                for (int k = 0; k < sampleCount; k++)
                {
                    double x = (timeSamples[k] - originX) / this.m_xScale;
                    double y = (posSamples[k] - originY) / this.m_yScale;
                    Point current = new Point();
                    Point previous = new Point();
                    current.X = (int) (this.m_duPageLeftPT + x);
                    current.Y = (int) (this.m_duPageBottomPT - y);
                    if (k > 0)
                    {
                        double prevX = (timeSamples[k - 1] - originX) / this.m_xScale;
                        double prevY = (posSamples[k - 1] - originY) / this.m_yScale;
                        previous.X = (int) (this.m_duPageLeftPT + prevX);
                        previous.Y = (int) (this.m_duPageBottomPT - prevY);
                        graphic.DrawLine(pen2, previous, current);
                    }
                }
            }
        }

        /// <summary>
        /// Same sequence as drawATLines, but it plots the speed samples in VTpic using the VT page
        /// fields.
        /// </summary>
        private void drawVTLines(Graphics graphic)
        {
            int mode = 0;
            double staSpeed = 0.0;
            double stopSpeed = 0.0;
            if (this.m_table.Rows.Count > 0)
            {
                foreach (DataRow row in this.m_table.Rows)
                {
                    string configType = row["配置类型"].ToString();
                    string configName = row["配置名称"].ToString();
                    string configItem = row["配置项"].ToString();
                    string configValue = row["配置值"].ToString();
                    string axisText = row["轴数"].ToString();
                    int axis = int.Parse(axisText);
                    if (((configType == "11") && (configName == "PVT参数")) && (configItem == "PVT运动模式"))
                    {
                        if (configValue == "PTT")
                        {
                            mode = 0;
                        }
                        if (configValue == "PVT")
                        {
                            mode = 1;
                        }
                        if (configValue == "PVTS")
                        {
                            mode = 2;
                        }
                        if (configValue == "PTS")
                        {
                            mode = 3;
                        }
                    }
                    if (((configType == "11") && (configName == "PVT参数")) && (configItem == "PVT起始速度(p/s)"))
                    {
                        try
                        {
                            staSpeed = Convert.ToDouble(configValue);
                        }
                        catch
                        {
                            string message = "参数输入错误";
                            string caption = "提示";
                            GlobalVariables.g_LangManager.GetPromptContext(message, ref message);
                            GlobalVariables.g_LangManager.GetPromptContext(caption, ref caption);
                            MessageBox.Show(configItem + message, caption);
                            return;
                        }
                    }
                    if (((configType == "11") && (configName == "PVT参数")) && (configItem == "PVT停止速度(p/s)"))
                    {
                        try
                        {
                            stopSpeed = Convert.ToDouble(configValue);
                        }
                        catch
                        {
                            string message = "参数输入错误";
                            string caption = "提示";
                            GlobalVariables.g_LangManager.GetPromptContext(message, ref message);
                            GlobalVariables.g_LangManager.GetPromptContext(caption, ref caption);
                            MessageBox.Show(configItem + message, caption);
                            return;
                        }
                    }
                }
            }
            int pointCount = this.m_timeList.Count;
            uint minTime = 0;
            uint maxTime = 0;
            uint sampleCount = 1000;
            double[] timeSamples = new double[1024];
            double[] posSamples = new double[1024];
            double[] speedSamples = new double[1024];
            double[] accSamples = new double[1024];
            uint[] times = new uint[pointCount];
            int[] positions = new int[pointCount];
            double[] speeds = new double[pointCount];
            for (int i = 0; i < pointCount; i++)
            {
                times[i] = (uint) this.m_timeList[i];
                positions[i] = this.m_posList[i];
                speeds[i] = this.m_speedList[i];
            }
            uint length = (uint) pointCount;
            for (int j = 0; j < this.m_timeList.Count; j++)
            {
                minTime = Math.Min((uint) this.m_timeList[j], minTime);
                maxTime = Math.Max((uint) this.m_timeList[j], maxTime);
            }
            if (this.m_timeList.Count > 0)
            {
                switch (mode)
                {
                    case 0:
                    {
                        uint[] timeSteps = new uint[pointCount];
                        int[] posSteps = new int[pointCount];
                        timeSteps[0] = times[0];
                        posSteps[0] = positions[0];
                        for (int k = 1; k < pointCount; k++)
                        {
                            timeSteps[k] = times[k] - times[k - 1];
                            posSteps[k] = positions[k] - positions[k - 1];
                        }
                        PVT.PtTable(length, timeSteps, posSteps);
                        PVT.get_PvtTable(sampleCount, minTime, maxTime, timeSamples, posSamples, speedSamples, accSamples, 1);
                        break;
                    }
                    case 1:
                        PVT.PvtTable(length, times, positions, speeds);
                        PVT.get_PvtTable(sampleCount, minTime, maxTime, timeSamples, posSamples, speedSamples, accSamples, 0);
                        break;

                    case 2:
                        PVT.PvtTableComplete((ushort) length, times, positions, staSpeed, stopSpeed);
                        PVT.get_PvtTable(sampleCount, minTime, maxTime, timeSamples, posSamples, speedSamples, accSamples, 0);
                        break;

                    case 3:
                        PVT.PvtTablePercent(length, times, positions, speeds);
                        PVT.get_PvtTable(sampleCount, minTime, maxTime, timeSamples, posSamples, speedSamples, accSamples, 2);
                        break;
                }
            }
            double maxTimeSample = 0.0;
            double valueRange = 0.0;
            double minPos = 0.0;
            double maxPos = 0.0;
            double minSpeed = 0.0;
            double maxSpeed = 0.0;
            double minAcc = 0.0;
            double maxAcc = 0.0;
            for (int m = 0; m < sampleCount; m++)
            {
                maxTimeSample = Math.Max(timeSamples[m], maxTimeSample);
                minPos = Math.Min(posSamples[m], minPos);
                maxPos = Math.Max(posSamples[m], maxPos);
                minSpeed = Math.Min(speedSamples[m], minSpeed);
                maxSpeed = Math.Max(speedSamples[m], maxSpeed);
                minAcc = Math.Min(accSamples[m], minAcc);
                maxAcc = Math.Max(accSamples[m], maxAcc);
            }
            int originX = (int) minTime;
            // The vertical origin, top label and range use the speed extremes here.
            int originY = (int) minSpeed;
            int topValue = (int) maxSpeed;
            valueRange = maxSpeed - minSpeed;
            if (this.m_timeList.Count > 0)
            {
                // With the VT plot area of 324 by 120 and speeds from 0 to 600, each vertical
                // pixel stands for 5.
                this.m_xScale = maxTimeSample / this.m_duPageWidthVT;
                this.m_yScale = valueRange / this.m_duPageHeightVT;
            }
            if ((this.m_xScale == 0.0) || (this.m_yScale == 0.0))
            {
                this.m_xScale = 1.0;
                this.m_yScale = 1.0;
            }
            double stepX = this.m_duPageWidthVT / 5.0;
            double stepY = this.m_duPageHeightVT / 5.0;
            Pen pen = new Pen(Color.White, 1f);
            string s = "0";
            Font font = new Font("宋体", 8f);
            SolidBrush brush = new SolidBrush(Color.Yellow);
            for (int n = 0; n <= 5; n++)
            {
                int offsetX = (int) (stepX * n);
                int offsetY = (int) (stepY * n);
                double scaled = offsetY * this.m_yScale;
                double fraction = scaled - ((int) scaled);
                int rounded = (int) scaled;
                if (scaled >= 0.0)
                {
                    if (Math.Abs(fraction) >= 0.5)
                    {
                        rounded++;
                    }
                }
                else if (Math.Abs(fraction) >= 0.5)
                {
                    rounded--;
                }
                int label = topValue - rounded;
                s = label.ToString();
                graphic.DrawLine(pen, new Point((int) this.m_duPageLeftVT, ((int) this.m_duPageTopVT) + offsetY), new Point((int) this.m_duPageRightVT, (int) (this.m_duPageTopVT + offsetY)));
                graphic.DrawString(s, font, brush, ((float) this.m_duPageLeftVT) - 20f, (float) (this.m_duPageTopVT + offsetY));
                scaled = offsetX * this.m_xScale;
                fraction = scaled - ((int) scaled);
                rounded = (int) scaled;
                if (scaled >= 0.0)
                {
                    if (Math.Abs(fraction) >= 0.5)
                    {
                        rounded++;
                    }
                }
                else if (Math.Abs(fraction) >= 0.5)
                {
                    rounded--;
                }
                label = originX + rounded;
                s = label.ToString();
                graphic.DrawLine(pen, new Point((int) (this.m_duPageLeftVT + offsetX), (int) this.m_duPageTopVT), new Point((int) (this.m_duPageLeftVT + offsetX), (int) this.m_duPageBottomVT));
                graphic.DrawString(s, font, brush, (float) ((this.m_duPageLeftVT + offsetX) + 5.0), (float) this.m_duPageBottomVT);
            }
            Pen pen2 = new Pen(Color.LimeGreen, 1f);
            // This chart draws its curve once a single point exists, while the position and
            // acceleration charts need two.
            if (this.m_timeList.Count > 0)
            {
                for (int k = 0; k < sampleCount; k++)
                {
                    double x = (timeSamples[k] - originX) / this.m_xScale;
                    double y = (speedSamples[k] - originY) / this.m_yScale;
                    Point current = new Point();
                    Point previous = new Point();
                    current.X = (int) (this.m_duPageLeftVT + x);
                    current.Y = (int) (this.m_duPageBottomVT - y);
                    if (k > 0)
                    {
                        double prevX = (timeSamples[k - 1] - originX) / this.m_xScale;
                        double prevY = (speedSamples[k - 1] - originY) / this.m_yScale;
                        previous.X = (int) (this.m_duPageLeftVT + prevX);
                        previous.Y = (int) (this.m_duPageBottomVT - prevY);
                        graphic.DrawLine(pen2, previous, current);
                    }
                }
            }
        }

        /// <summary>
        /// Opens the help file at its keyword index, using the keyword for this page.
        /// </summary>
        private void helpBtn_Click(object sender, EventArgs e)
        {
            string filePath = "motionHelp.chm";
            Help.ShowHelp(this, filePath, HelpNavigator.KeywordIndex, "辅助功能- PVT运动");
        }

        /// <summary>
        /// Creates and lays out the designer controls and wires their events. These are the
        /// parameter grid, the status grid (disabled, display only), the point grid, the three
        /// black chart boxes with their paint handlers, the five buttons and the timer. Grid
        /// contents, check boxes and translated texts are added later in PVTtest_Load.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            DataGridViewCellStyle style = new DataGridViewCellStyle();
            DataGridViewCellStyle style2 = new DataGridViewCellStyle();
            DataGridViewCellStyle style3 = new DataGridViewCellStyle();
            DataGridViewCellStyle style4 = new DataGridViewCellStyle();
            DataGridViewCellStyle style5 = new DataGridViewCellStyle();
            DataGridViewCellStyle style6 = new DataGridViewCellStyle();
            this.axisSelGroup = new System.Windows.Forms.GroupBox();
            this.pvtParamDgv = new MyDataGridView.CollapseDataGridView();
            this.pvtStatusDgv = new System.Windows.Forms.DataGridView();
            this.downloadBtn = new System.Windows.Forms.Button();
            this.startBtn = new System.Windows.Forms.Button();
            this.clearBtn = new System.Windows.Forms.Button();
            this.refreshBtn = new System.Windows.Forms.Button();
            this.workTimer = new System.Windows.Forms.Timer(this.components);
            this.clearData = new System.Windows.Forms.Button();
            this.groupBox2 = new System.Windows.Forms.GroupBox();
            this.VTpic = new System.Windows.Forms.PictureBox();
            this.groupBox3 = new System.Windows.Forms.GroupBox();
            this.PTpic = new System.Windows.Forms.PictureBox();
            this.groupBox4 = new System.Windows.Forms.GroupBox();
            this.ATpic = new System.Windows.Forms.PictureBox();
            this.dataDgv = new System.Windows.Forms.DataGridView();
            this.index = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.time = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.位置 = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.speed = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.helpBtn = new System.Windows.Forms.Button();
            ((System.ComponentModel.ISupportInitialize)(this.pvtParamDgv)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pvtStatusDgv)).BeginInit();
            this.groupBox2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.VTpic)).BeginInit();
            this.groupBox3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.PTpic)).BeginInit();
            this.groupBox4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.ATpic)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataDgv)).BeginInit();
            this.SuspendLayout();
            // 
            // axisSelGroup
            // 
            this.axisSelGroup.Location = new System.Drawing.Point(3, 3);
            this.axisSelGroup.Name = "axisSelGroup";
            this.axisSelGroup.Size = new System.Drawing.Size(506, 47);
            this.axisSelGroup.TabIndex = 0;
            this.axisSelGroup.TabStop = false;
            this.axisSelGroup.Text = "轴号选择";
            // 
            // pvtParamDgv
            // 
            this.pvtParamDgv.AllowUserToAddRows = false;
            this.pvtParamDgv.AllowUserToDeleteRows = false;
            this.pvtParamDgv.BackgroundColor = System.Drawing.SystemColors.Control;
            this.pvtParamDgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.pvtParamDgv.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter;
            this.pvtParamDgv.Location = new System.Drawing.Point(3, 61);
            this.pvtParamDgv.Name = "pvtParamDgv";
            this.pvtParamDgv.RowHeadersWidth = 20;
            this.pvtParamDgv.RowTemplate.Height = 23;
            this.pvtParamDgv.Size = new System.Drawing.Size(200, 326);
            this.pvtParamDgv.TabIndex = 2;
            this.pvtParamDgv.CellValueChanged += new System.Windows.Forms.DataGridViewCellEventHandler(this.pvtParamDgv_CellValueChanged);
            this.pvtParamDgv.CurrentCellDirtyStateChanged += new System.EventHandler(this.pvtParamDgv_CurrentCellDirtyStateChanged);
            this.pvtParamDgv.CellEnter += new DataGridViewCellEventHandler(this.pvtParamDgv_CellEnter);
            // 
            // pvtStatusDgv
            // 
            this.pvtStatusDgv.AllowUserToAddRows = false;
            this.pvtStatusDgv.AllowUserToDeleteRows = false;
            this.pvtStatusDgv.BackgroundColor = System.Drawing.SystemColors.Control;
            this.pvtStatusDgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.pvtStatusDgv.Enabled = false;
            this.pvtStatusDgv.Location = new System.Drawing.Point(3, 393);
            this.pvtStatusDgv.Name = "pvtStatusDgv";
            this.pvtStatusDgv.RowHeadersWidth = 25;
            this.pvtStatusDgv.RowTemplate.Height = 23;
            this.pvtStatusDgv.Size = new System.Drawing.Size(506, 88);
            this.pvtStatusDgv.TabIndex = 12;
            // 
            // downloadBtn
            // 
            this.downloadBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.downloadBtn.Location = new System.Drawing.Point(13, 487);
            this.downloadBtn.Name = "downloadBtn";
            this.downloadBtn.Size = new System.Drawing.Size(92, 46);
            this.downloadBtn.TabIndex = 14;
            this.downloadBtn.Text = "下载数据表";
            this.downloadBtn.UseVisualStyleBackColor = true;
            this.downloadBtn.Click += new System.EventHandler(this.downloadBtn_Click);
            // 
            // startBtn
            // 
            this.startBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.startBtn.Location = new System.Drawing.Point(307, 487);
            this.startBtn.Name = "startBtn";
            this.startBtn.Size = new System.Drawing.Size(92, 46);
            this.startBtn.TabIndex = 15;
            this.startBtn.Text = "启动";
            this.startBtn.UseVisualStyleBackColor = true;
            this.startBtn.Click += new System.EventHandler(this.startBtn_Click);
            // 
            // clearBtn
            // 
            this.clearBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.clearBtn.Location = new System.Drawing.Point(209, 487);
            this.clearBtn.Name = "clearBtn";
            this.clearBtn.Size = new System.Drawing.Size(92, 46);
            this.clearBtn.TabIndex = 17;
            this.clearBtn.Text = "计数器清零";
            this.clearBtn.UseVisualStyleBackColor = true;
            this.clearBtn.Click += new System.EventHandler(this.clearBtn_Click);
            // 
            // refreshBtn
            // 
            this.refreshBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.refreshBtn.Location = new System.Drawing.Point(405, 487);
            this.refreshBtn.Name = "refreshBtn";
            this.refreshBtn.Size = new System.Drawing.Size(92, 46);
            this.refreshBtn.TabIndex = 18;
            this.refreshBtn.Text = "刷新";
            this.refreshBtn.UseVisualStyleBackColor = true;
            this.refreshBtn.Click += new System.EventHandler(this.refreshBtn_Click);
            // 
            // workTimer
            // 
            this.workTimer.Tick += new System.EventHandler(this.workTimer_Tick);
            // 
            // clearData
            // 
            this.clearData.Cursor = System.Windows.Forms.Cursors.Hand;
            this.clearData.Location = new System.Drawing.Point(111, 487);
            this.clearData.Name = "clearData";
            this.clearData.Size = new System.Drawing.Size(92, 46);
            this.clearData.TabIndex = 26;
            this.clearData.Text = "清除数据表";
            this.clearData.UseVisualStyleBackColor = true;
            this.clearData.Click += new System.EventHandler(this.clearData_Click);
            // 
            // groupBox2
            // 
            this.groupBox2.Controls.Add(this.VTpic);
            this.groupBox2.Location = new System.Drawing.Point(517, 4);
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.Size = new System.Drawing.Size(368, 170);
            this.groupBox2.TabIndex = 27;
            this.groupBox2.TabStop = false;
            this.groupBox2.Text = "速度(pulse/s)-时间(s)";
            // 
            // VTpic
            // 
            this.VTpic.BackColor = System.Drawing.Color.Black;
            this.VTpic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.VTpic.Cursor = System.Windows.Forms.Cursors.Cross;
            this.VTpic.Location = new System.Drawing.Point(8, 16);
            this.VTpic.Name = "VTpic";
            this.VTpic.Size = new System.Drawing.Size(354, 145);
            this.VTpic.TabIndex = 7;
            this.VTpic.TabStop = false;
            this.VTpic.Paint += new System.Windows.Forms.PaintEventHandler(this.VTpic_Paint);
            // 
            // groupBox3
            // 
            this.groupBox3.Controls.Add(this.PTpic);
            this.groupBox3.Location = new System.Drawing.Point(515, 186);
            this.groupBox3.Name = "groupBox3";
            this.groupBox3.Size = new System.Drawing.Size(368, 170);
            this.groupBox3.TabIndex = 28;
            this.groupBox3.TabStop = false;
            this.groupBox3.Text = "位置(pulse)-时间(s)";
            // 
            // PTpic
            // 
            this.PTpic.BackColor = System.Drawing.Color.Black;
            this.PTpic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.PTpic.Cursor = System.Windows.Forms.Cursors.Cross;
            this.PTpic.Location = new System.Drawing.Point(8, 19);
            this.PTpic.Name = "PTpic";
            this.PTpic.Size = new System.Drawing.Size(354, 145);
            this.PTpic.TabIndex = 8;
            this.PTpic.TabStop = false;
            this.PTpic.Paint += new System.Windows.Forms.PaintEventHandler(this.PTpic_Paint);
            // 
            // groupBox4
            // 
            this.groupBox4.Controls.Add(this.ATpic);
            this.groupBox4.Location = new System.Drawing.Point(515, 371);
            this.groupBox4.Name = "groupBox4";
            this.groupBox4.Size = new System.Drawing.Size(368, 170);
            this.groupBox4.TabIndex = 29;
            this.groupBox4.TabStop = false;
            this.groupBox4.Text = "加速度(pulse/s^s)-时间(s)";
            // 
            // ATpic
            // 
            this.ATpic.BackColor = System.Drawing.Color.Black;
            this.ATpic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.ATpic.Cursor = System.Windows.Forms.Cursors.Cross;
            this.ATpic.Location = new System.Drawing.Point(8, 17);
            this.ATpic.Name = "ATpic";
            this.ATpic.Size = new System.Drawing.Size(354, 145);
            this.ATpic.TabIndex = 9;
            this.ATpic.TabStop = false;
            this.ATpic.Paint += new System.Windows.Forms.PaintEventHandler(this.ATpic_Paint);
            // 
            // dataDgv
            // 
            this.dataDgv.AllowUserToAddRows = false;
            this.dataDgv.AllowUserToDeleteRows = false;
            this.dataDgv.BackgroundColor = System.Drawing.SystemColors.Info;
            style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter;
            style.BackColor = System.Drawing.SystemColors.Control;
            style.Font = new System.Drawing.Font("SimSun", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            style.ForeColor = System.Drawing.SystemColors.WindowText;
            style.SelectionBackColor = System.Drawing.SystemColors.Highlight;
            style.SelectionForeColor = System.Drawing.SystemColors.HighlightText;
            style.WrapMode = System.Windows.Forms.DataGridViewTriState.True;
            this.dataDgv.ColumnHeadersDefaultCellStyle = style;
            this.dataDgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataDgv.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
            this.index,
            this.time,
            this.位置,
            this.speed});
            this.dataDgv.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter;
            this.dataDgv.Location = new System.Drawing.Point(211, 56);
            this.dataDgv.MultiSelect = false;
            this.dataDgv.Name = "dataDgv";
            style2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight;
            style2.BackColor = System.Drawing.SystemColors.Control;
            style2.Font = new System.Drawing.Font("SimSun", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            style2.ForeColor = System.Drawing.SystemColors.WindowText;
            style2.SelectionBackColor = System.Drawing.SystemColors.Highlight;
            style2.SelectionForeColor = System.Drawing.SystemColors.HighlightText;
            style2.WrapMode = System.Windows.Forms.DataGridViewTriState.True;
            this.dataDgv.RowHeadersDefaultCellStyle = style2;
            this.dataDgv.RowHeadersWidth = 25;
            this.dataDgv.RowTemplate.Height = 23;
            this.dataDgv.Size = new System.Drawing.Size(300, 326);
            this.dataDgv.TabIndex = 30;
            this.dataDgv.CellMouseDown += new System.Windows.Forms.DataGridViewCellMouseEventHandler(this.dataDgv_CellMouseDown);
            this.dataDgv.CellValidating += new System.Windows.Forms.DataGridViewCellValidatingEventHandler(this.dataDgv_CellValidating);
            this.dataDgv.CellValueChanged += new System.Windows.Forms.DataGridViewCellEventHandler(this.dataDgv_CellValueChanged);
            this.dataDgv.KeyDown += new System.Windows.Forms.KeyEventHandler(this.dataDgv_KeyDown);
            // 
            // index
            // 
            style3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter;
            this.index.DefaultCellStyle = style3;
            this.index.HeaderText = "序号";
            this.index.Name = "index";
            this.index.ReadOnly = true;
            this.index.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.index.Width = 40;
            // 
            // time
            // 
            style4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter;
            this.time.DefaultCellStyle = style4;
            this.time.HeaderText = "时间(s)";
            this.time.Name = "time";
            this.time.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.time.Width = 60;
            // 
            // 位置
            // 
            style5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter;
            this.位置.DefaultCellStyle = style5;
            this.位置.HeaderText = "位置(pulse)";
            this.位置.Name = "位置";
            this.位置.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.位置.Width = 88;
            // 
            // speed
            // 
            style6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter;
            this.speed.DefaultCellStyle = style6;
            this.speed.HeaderText = "速度/百分比";
            this.speed.Name = "speed";
            this.speed.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.speed.Width = 85;
            // 
            // helpBtn
            // 
            this.helpBtn.BackColor = System.Drawing.SystemColors.Control;
            this.helpBtn.BackgroundImage = global::FenroFen.Properties.Resources.HelpS;
            this.helpBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom;
            this.helpBtn.Location = new System.Drawing.Point(904, 7);
            this.helpBtn.Name = "helpBtn";
            this.helpBtn.Size = new System.Drawing.Size(25, 25);
            this.helpBtn.TabIndex = 31;
            this.helpBtn.UseVisualStyleBackColor = false;
            this.helpBtn.Click += new System.EventHandler(this.helpBtn_Click);
            // 
            // PVTtest
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.helpBtn);
            this.Controls.Add(this.dataDgv);
            this.Controls.Add(this.groupBox4);
            this.Controls.Add(this.groupBox3);
            this.Controls.Add(this.groupBox2);
            this.Controls.Add(this.clearData);
            this.Controls.Add(this.refreshBtn);
            this.Controls.Add(this.clearBtn);
            this.Controls.Add(this.startBtn);
            this.Controls.Add(this.downloadBtn);
            this.Controls.Add(this.pvtStatusDgv);
            this.Controls.Add(this.pvtParamDgv);
            this.Controls.Add(this.axisSelGroup);
            this.Name = "PVTtest";
            this.Size = new System.Drawing.Size(954, 580);
            this.Load += new System.EventHandler(this.PVTtest_Load);
            ((System.ComponentModel.ISupportInitialize)(this.pvtParamDgv)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pvtStatusDgv)).EndInit();
            this.groupBox2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.VTpic)).EndInit();
            this.groupBox3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.PTpic)).EndInit();
            this.groupBox4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.ATpic)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dataDgv)).EndInit();
            this.ResumeLayout(false);
        }

        /// <summary>
        /// Spreads the axis check boxes evenly across the axis group box, adds them to it, and
        /// labels each with "#" plus its axis number. With the group 506 wide and two axes, the
        /// spacing is (506 - 10 - 10) / 2 = 243, so the boxes sit at x 10 and 253. m_axisCheck must
        /// already hold m_totalAxisNum boxes, and m_totalAxisNum must not be 0, since it is the
        /// divisor.
        /// </summary>
        private void LayoutUI()
        {
            int width = this.axisSelGroup.Width;
            int left = 10;
            int y = 15;
            int spacing = ((width - left) - 10) / this.m_totalAxisNum;
            for (int i = 0; i < this.m_totalAxisNum; i++)
            {
                this.m_axisCheck[i].Location = new Point(left + (i * spacing), y);
                this.m_axisCheck[i].Width = 40;
                this.m_axisCheck[i].Height = 30;
                this.m_axisCheck[i].Name = "#_" + i.ToString();
                this.m_axisCheck[i].Text = "#" + i.ToString();
                this.axisSelGroup.Controls.Add(this.m_axisCheck[i]);
            }
        }

        /// <summary>
        /// Entering a combo box cell sends F4, which opens its drop-down, so one click both selects
        /// the cell and shows the choices. This works alongside the grid's EditOnEnter mode, which
        /// starts editing as soon as a cell is entered.
        /// </summary>
        private void pvtParamDgv_CellEnter(object sender, DataGridViewCellEventArgs e)
        {
            DataGridView view = (DataGridView) sender;
            if (view.Rows[e.RowIndex].Cells[e.ColumnIndex] is DataGridViewComboBoxCell)
            {
                SendKeys.Send("{F4}");
            }
        }

        /// <summary>
        /// Writes an edited parameter back to m_table under type "11". Text cells must convert to
        /// an unsigned 32-bit number: "200" passes, while "-5" or "1.5" throws and shows the input
        /// error message without writing. Any exception, including one from a null cell value, ends
        /// in the same message. After a write, all three charts are invalidated, since the mode and
        /// the start and stop speeds shape their curves.
        /// </summary>
        private void pvtParamDgv_CellValueChanged(object sender, DataGridViewCellEventArgs e)
        {
            try
            {
                string configValue = this.pvtParamDgv.Rows[e.RowIndex].Cells[e.ColumnIndex].Value.ToString();
                // The row's first cell holds the translated parameter title, which writeTable
                // matches against the translated 配置项.
                string title = this.pvtParamDgv.Rows[e.RowIndex].Cells[0].Value.ToString();
                if (this.pvtParamDgv.Rows[e.RowIndex].Cells[e.ColumnIndex].GetType() == typeof(DataGridViewTextBoxCell))
                {
                    Convert.ToUInt32(configValue);
                }
                string group = "11";
                // The column index doubles as the axis number: column 1 updates the row with 轴数 1,
                // and column 2 the row with 轴数 2.
                this.writeTable(e.ColumnIndex, title, configValue, group);
                this.VTpic.Invalidate();
                this.PTpic.Invalidate();
                this.ATpic.Invalidate();
            }
            catch
            {
                string message = "参数输入错误";
                string caption = "提示";
                GlobalVariables.g_LangManager.GetPromptContext(message, ref message);
                GlobalVariables.g_LangManager.GetPromptContext(caption, ref caption);
                MessageBox.Show(message, caption);
            }
        }

        /// <summary>
        /// Stores value in the 配置值 of every row whose 配置类型 equals group, whose 轴数 equals index, and
        /// whose translated 配置项 equals title. Check box text True and False become "1" and "0",
        /// matching how creatpvtParamDgv reads them back, and GetGridStrName turns the display text
        /// back into stored form before the write. No match leaves the table unchanged; several
        /// matches all receive the value.
        /// </summary>
        private void writeTable(int index, string title, string value, string group)
        {
            string configName = "";
            if (this.m_table.Rows.Count > 0)
            {
                foreach (DataRow row in this.m_table.Rows)
                {
                    string configType = row["配置类型"].ToString();
                    string configItem = row["配置项"].ToString();
                    configName = configItem;
                    GlobalVariables.g_LangManager.GetGridContext(configName, ref configName);
                    configItem = configName;
                    string axisText = row["轴数"].ToString();
                    int axis = int.Parse(axisText);
                    if (configType == group && axis == index && title == configItem)
                    {
                        if (value == "False")
                        {
                            value = "0";
                        }
                        if (value == "True")
                        {
                            value = "1";
                        }
                        configName = value;
                        GlobalVariables.g_LangManager.GetGridStrName(configName, ref configName);
                        value = configName;
                        row["配置值"] = value;
                    }
                }
            }
        }

        /// <summary>
        /// A combo box in the value column commits its choice as soon as it changes, so
        /// CellValueChanged and writeTable run right away instead of when the cell is left.
        /// </summary>
        private void pvtParamDgv_CurrentCellDirtyStateChanged(object sender, EventArgs e)
        {
            if ((this.pvtParamDgv.CurrentCell.GetType() == typeof(DataGridViewComboBoxCell)) && (this.pvtParamDgv.CurrentCell.ColumnIndex == 1))
            {
                this.pvtParamDgv.EndEdit();
                this.pvtParamDgv.ClearSelection();
            }
        }

        /// <summary>
        /// Same off-screen drawing as ATpic_Paint, for the position chart.
        /// </summary>
        private void PTpic_Paint(object sender, PaintEventArgs e)
        {
            Bitmap image = new Bitmap(this.m_nPageWidthPT, this.m_nPageHeightPT);
            Graphics graphic = Graphics.FromImage(image);
            this.drawPTLines(graphic);
            Graphics g = e.Graphics;
            g.DrawImage(image, 0, 0);
        }

        /// <summary>
        /// Sets up everything that depends on the controls' final sizes and on the table. Each
        /// chart's plot area is its picture box minus margins: a 354 by 145 box gives an area of
        /// 324 by 120, from x 20 to 344 and y 10 to 130. Then the check boxes are created before
        /// LayoutUI places them, the grids are built, the timer starts, and the control texts are
        /// translated.
        /// </summary>
        private void PVTtest_Load(object sender, EventArgs e)
        {
            this.m_nPageWidthVT = this.VTpic.Width;
            this.m_nPageHeightVT = this.VTpic.Height;
            this.m_duPageWidthVT = this.m_nPageWidthVT - 30;
            this.m_duPageHeightVT = this.m_nPageHeightVT - 25;
            this.m_duPageLeftVT = 20.0;
            this.m_duPageBottomVT = this.m_nPageHeightVT - 15;
            this.m_duPageTopVT = 10.0;
            this.m_duPageRightVT = this.m_nPageWidthVT - 10;
            this.m_nPageWidthPT = this.PTpic.Width;
            this.m_nPageHeightPT = this.PTpic.Height;
            this.m_duPageWidthPT = this.m_nPageWidthPT - 30;
            this.m_duPageHeightPT = this.m_nPageHeightPT - 25;
            this.m_duPageLeftPT = 20.0;
            this.m_duPageBottomPT = this.m_nPageHeightPT - 15;
            this.m_duPageTopPT = 10.0;
            this.m_duPageRightPT = this.m_nPageWidthPT - 10;
            this.m_nPageWidthAT = this.ATpic.Width;
            this.m_nPageHeightAT = this.ATpic.Height;
            this.m_duPageWidthAT = this.m_nPageWidthAT - 30;
            this.m_duPageHeightAT = this.m_nPageHeightAT - 25;
            this.m_duPageLeftAT = 20.0;
            this.m_duPageBottomAT = this.m_nPageHeightAT - 15;
            this.m_duPageTopAT = 10.0;
            this.m_duPageRightAT = this.m_nPageWidthAT - 10;
            // The check boxes must exist before LayoutUI, the timer or any button handler indexes
            // m_axisCheck.
            for (int i = 0; i < this.m_totalAxisNum; i++)
            {
                CheckBox item = new CheckBox();
                this.m_axisCheck.Add(item);
            }
            this.creatpvtParamDgv(this.pvtParamDgv);
            this.creatpvtStatusDgv(this.pvtStatusDgv);
            GlobalVariables.openGrid(this.pvtParamDgv);
            this.LayoutUI();
            // The timer starts only after creatpvtStatusDgv has built the two status rows that
            // each tick parses.
            this.workTimer.Enabled = true;
            this.workTimer.Interval = 10;
            this.creatDataDgv(this.dataDgv);
            this.setString();
        }

        private void reFreshUI()
        {
        }

        /// <summary>
        /// Only forces the three charts to repaint; each paint recomputes its curve from the
        /// current lists and table.
        /// </summary>
        private void refreshBtn_Click(object sender, EventArgs e)
        {
            this.VTpic.Invalidate();
            this.PTpic.Invalidate();
            this.ATpic.Invalidate();
        }

        /// <summary>
        /// Translates the Text of each direct child control with GetControlContext, and each point
        /// grid column header with GetGridContext. The group boxes' own captions are translated,
        /// but controls nested inside them are not visited.
        /// </summary>
        private void setString()
        {
            string strSrc = this.Text;
            foreach (Control control in this.Controls)
            {
                strSrc = control.Text;
                GlobalVariables.g_LangManager.GetControlContext(strSrc, ref strSrc);
                control.Text = strSrc;
            }
            for (int i = 0; i < this.dataDgv.Columns.Count; i++)
            {
                strSrc = this.dataDgv.Columns[i].HeaderText;
                GlobalVariables.g_LangManager.GetGridContext(strSrc, ref strSrc);
                this.dataDgv.Columns[i].HeaderText = strSrc;
            }
        }

        /// <summary>
        /// Starts motion on all checked axes together through one card call. Only the listed card
        /// types make that call, and a nonzero result shows the returned value.
        /// </summary>
        private void startBtn_Click(object sender, EventArgs e)
        {
            if (this.m_cardNo != -1)
            {
                ushort cardNo = (ushort) this.m_cardNo;
                ushort[] axisList = new ushort[this.m_totalAxisNum];
                int selectedCount = 0;
                int listIndex = 0;
                // Checked axes are packed to the front of axisList. With axes 0 and 1 and only
                // axis 1 checked, the list is [1, 0] and the count passed is 1.
                for (int i = 0; i < this.m_totalAxisNum; i++)
                {
                    if (this.m_axisCheck[i].Checked)
                    {
                        axisList[listIndex] = (ushort) i;
                        listIndex++;
                        selectedCount++;
                    }
                }
                ushort axisCount = (ushort) selectedCount;
                int result = 0;
                string cardType = this.m_cardType;
                if (cardType == "DMC3400" || cardType == "DMC3600" || cardType == "DMC3800" || cardType == "DMC3C00" || cardType == "DMC5600" || cardType == "DMC5400" || cardType == "DMC5800" || cardType == "DMC5C00" || cardType == "DMC3410" || cardType == "DMC5410" || cardType == "DMC5801" || cardType == "DMC5401")
                {
                    result = CardFunction.m_LTDMC.PvtMove(cardNo, axisCount, axisList);
                }
                if (result != 0)
                {
                    string configName = "运行错误，返回值:";
                    string caption = "提示";
                    GlobalVariables.g_LangManager.GetPromptContext(configName, ref configName);
                    GlobalVariables.g_LangManager.GetPromptContext(caption, ref caption);
                    configName = configName + result.ToString();
                    MessageBox.Show(configName, caption);
                }
            }
        }

        /// <summary>
        /// Same off-screen drawing as ATpic_Paint, for the speed chart.
        /// </summary>
        private void VTpic_Paint(object sender, PaintEventArgs e)
        {
            Bitmap image = new Bitmap(this.m_nPageWidthPT, this.m_nPageHeightPT);
            Graphics graphic = Graphics.FromImage(image);
            this.drawVTLines(graphic);
            Graphics g = e.Graphics;
            g.DrawImage(image, 0, 0);
        }

        /// <summary>
        /// Reads the values the status grid currently shows, polls each axis's speed and position
        /// from the card, and rewrites both status rows only when some axis differs. An idle card
        /// therefore causes no grid updates. Row 0 holds positions and row 1 speeds, with column c
        /// showing axis c-1.
        /// </summary>
        private void workTimer_Tick(object sender, EventArgs e)
        {
            if (this.m_cardNo == -1)
            {
                return;
            }
            ushort cardNo = (ushort) this.m_cardNo;
            long[] speeds = new long[100];
            long[] positions = new long[100];
            long[] shownSpeeds = new long[100];
            long[] shownPositions = new long[100];
            int changed = 0;
            for (int column = 1; column <= this.m_totalAxisNum; column++)
            {
                // The shown values are parsed back from the cell text. They start as 0 from
                // creatpvtStatusDgv and are later written as long text, so long.Parse accepts
                // them.
                string text = this.pvtStatusDgv.Rows[0].Cells[column].Value.ToString();
                shownPositions[column - 1] = long.Parse(text);
            }
            for (int column = 1; column <= this.m_totalAxisNum; column++)
            {
                string text = this.pvtStatusDgv.Rows[1].Cells[column].Value.ToString();
                shownSpeeds[column - 1] = long.Parse(text);
            }
            for (int axis = 0; axis < this.m_totalAxisNum; axis++)
            {
                string cardType = this.m_cardType;
                if (cardType == "DMC3400" || cardType == "DMC3600" || cardType == "DMC3800" || cardType == "DMC3C00" || cardType == "DMC5600" || cardType == "DMC5400" || cardType == "DMC5800" || cardType == "DMC5C00" || cardType == "DMC3410" || cardType == "DMC5410" || cardType == "DMC5801" || cardType == "DMC5401")
                {
                    // The speed reading is cast to long before it is compared with the shown
                    // value. An axis that neither card branch reads keeps 0.
                    speeds[axis] = (long) CardFunction.m_LTDMC.read_current_speed(cardNo, (ushort) axis);
                    positions[axis] = CardFunction.m_LTDMC.get_position(cardNo, (ushort) axis);
                }
                if (cardType == "DMC5480")
                {
                    speeds[axis] = (long) CardFunction.m_5480.read_current_speed(cardNo, (ushort) axis);
                    positions[axis] = CardFunction.m_5480.get_position(cardNo, (ushort) axis);
                }
                if ((speeds[axis] != shownSpeeds[axis]) || (positions[axis] != shownPositions[axis]))
                {
                    changed = 1;
                }
            }
            if (changed != 0)
            {
                for (int column = 1; column <= this.m_totalAxisNum; column++)
                {
                    this.pvtStatusDgv.Rows[0].Cells[column].Value = positions[column - 1].ToString();
                }
                for (int column = 1; column <= this.m_totalAxisNum; column++)
                {
                    this.pvtStatusDgv.Rows[1].Cells[column].Value = speeds[column - 1].ToString();
                }
            }
        }
    }
}
