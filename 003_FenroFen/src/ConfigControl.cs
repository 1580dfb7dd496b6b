/*
 * Edits the per-axis settings of a motion control card, held in a DataTable shared with mainForm,
 * through a grid that the code builds by hand, and moves those settings between the table, the
 * card and a file. On load the control takes the card model and axis count from the table row
 * whose 配置类型 is "0". configLoad then pulls the card's current settings into the table's 配置值
 * column, and configCreat builds the grids from the table. A grid edit goes back into the table
 * through writeTable, which finds the row by 配置类型, by 轴数 equal to the edited column index, and by
 * the translated 配置项. The menu handlers reload the table from a file or the card and rebuild the
 * grids, or push the table to the card through confingSend or to a file. configLoad and
 * confingSend convert card numbers to the display strings stored in 配置值 and back, and m_cardType
 * chooses both the CardFunction object and the set of strings.
 */
using System;
using System.Data;
using System.Linq;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using MyDataGridView;



namespace FenroFen
{
    public partial class configControl : UserControl
    {
        /// <summary>
        /// Sets the size of the per-axis arrays in configLoad and confingSend, and so how many
        /// table axes those two methods touch. configControl_Load replaces the default 2 with the
        /// 轴数 of the 配置类型 "0" row, raised to 2 if smaller. The grid builders and change handlers do
        /// not read this field; each of them recounts the axes from the table in the same way.
        /// Table rows whose 轴数 is above this value are neither read into nor filled from the card.
        /// </summary>
        public int m_totalAxisNum = 2;//实际控制卡所拥有的轴数
         
        
        
        /// <summary>
        /// Field initializers run before the constructor body, so this DataTable is taken from
        /// mainForm.m_tableList at mainForm.m_curindex at the moment the control is created.
        /// DataTable is a reference type, so writes through m_table change the same object the list
        /// holds. That lasts until readFileToolStripMenuItem_Click drops that list entry, reloads
        /// it and assigns this field again.
        /// </summary>
        private DataTable m_table = mainForm.m_tableList[mainForm.m_curindex];


        /// <summary>
        /// Compared by exact, case-sensitive string equality against model names such as "DMC3400",
        /// "DMC2410C", "DMC5480" and "DMC1C80". A value that matches none of them makes configLoad
        /// and confingSend skip every card call, although configLoad still writes its zero-filled
        /// defaults into the table.
        /// </summary>
        public string m_cardType;//控制的控制卡的型号，如“LTDMC3400”
        public string m_headText;//当前控件的标题名称，如“通用配置”……
        /// <summary>
        /// configLoad and confingSend return at once when this is -1; any other value is cast to
        /// ushort and used as the card number. The field starts at 0, so unless a caller changes
        /// it, both methods address card 0.
        /// </summary>
        public int m_cardNo;//当前主要需要配置的控制卡卡号，如“0”，某些operate类型的控件需要
        /// <summary>
        /// InitializeComponent creates the tab pages, both grids and the menu, and wires every
        /// handler. m_table has already been assigned by its initializer at this point, but the
        /// grids get no columns or rows until configControl_Load runs.
        /// </summary>
        public configControl()
        {
            InitializeComponent();
         
        }

        /// <summary>
        /// 此控件加载时调用初始化重载和数据提取配置值功能
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void configControl_Load(object sender, EventArgs e)
        {
            // Only rows whose 配置类型 is "0" are read here: 配置名称 becomes m_cardType and 轴数 becomes
            // m_totalAxisNum. If the table holds several such rows, the last one in table order
            // wins. An empty table leaves 2 axes and a null card type.
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string text = row["配置类型"].ToString();
                    if (text == "0")
                    {
                        string value = row["轴数"].ToString();
                        m_cardType = row["配置名称"].ToString();//"LTDMC3400"等
                        // int.Parse throws FormatException on non-integer 轴数 text, which ends the
                        // Load handler before any grid is built. Examples: "0" or "1" gives 2
                        // after the clamp below, and "4" gives 4.
                        m_totalAxisNum = (int)int.Parse(value);
                        if (m_totalAxisNum < 2)
                        {
                            m_totalAxisNum = 2;
                        }
                    }
                }
            }
            // Removing the page hides commonConfig and its grid from the tab strip, so only the
            // axis page stays selectable. configCreat still builds commonConfigLeft below.
            configTabControl.TabPages.Remove(commonConfig);//先移除该页 保证急停轴的轴数变化得到响应
            // Must run before configCreat. configLoad overwrites 配置值 with the card's current
            // values, and the grids take their cell values from that column; with the calls
            // swapped the grids would show the values that came with the table instead of the
            // card's. It sizes its arrays from m_totalAxisNum, which was set just above.
            configLoad();//根据配置项的数量确定从控制卡获取多少个运动参数
            // 建表格之前先取一次 BindingContext, 否则 Mono 到第一次编辑下拉框单元格时才建立它, 随之结束编辑, 该单元格被清空
            _ = this.BindingContext;
            // Both Init methods insert header columns without removing existing ones, so they need
            // empty grids. After InitializeComponent the grids have no columns, and the menu
            // handlers clear them before they call configCreat again.
            configCreat();//重载两个DataView

            // Applied after rows exist in both grids; readFileToolStripMenuItem_Click and
            // readCardToolStripMenuItem_Click repeat the same build-then-openGrid sequence.
            GlobalVariables.openGrid(axisConfigLeft);
            GlobalVariables.openGrid(commonConfigLeft);

            //通过修改TabControl的中的SelectedIndex的方法解决datagridView在tabControl中的初始化显示问题
            //这是最简洁最便捷的解决方法
            configTabControl.SelectedIndex = 1;
            configTabControl.SelectedIndex = 0;
            //让两个dataGridView一致，不要产生差异化的效果
            setString();
        }
        /// <summary>
        /// Builds axisConfigLeft from 配置类型 "1" rows and commonConfigLeft from "3" rows. The two
        /// Init methods for types "2" and "4" are not called from here.
        /// </summary>
        private void configCreat()
        {
            InitAxisDataGridLeftView(axisConfigLeft);
            InitCommonConfigLeftView(commonConfigLeft);
        }

        /// <summary>
        /// Passes the axis tab caption, each top-level menu caption and each caption one level down
        /// through g_LangManager, and writes back whatever the ref argument holds on return. The
        /// commonConfig caption is not passed here; grid texts are handled inside the Init methods
        /// instead.
        /// </summary>
        private void setString()
        {
            String tmpString = axisConfig.Text;
            GlobalVariables.g_LangManager.GetControlContext(tmpString, ref tmpString);
            axisConfig.Text = tmpString;
            
            
            for (int i = 0; i < fileMenuStrip.Items.Count; i++)
            {
                tmpString = fileMenuStrip.Items[i].Text;
                GlobalVariables.g_LangManager.GetMenuContext(tmpString, ref tmpString);
                fileMenuStrip.Items[i].Text = tmpString;

                // The designer adds exactly two items to fileMenuStrip, both ToolStripMenuItem, so
                // this cast gives a usable item each time. Any item of another type added to the
                // strip would leave tsmi null and make the inner loop throw.
                ToolStripMenuItem tsmi = fileMenuStrip.Items[i] as ToolStripMenuItem;
                for (int ii = 0; ii < tsmi.DropDownItems.Count; ii++)
                {
                    tmpString = tsmi.DropDownItems[ii].Text;
                    GlobalVariables.g_LangManager.GetMenuContext(tmpString, ref tmpString);
                    tsmi.DropDownItems[ii].Text = tmpString;
                }

            }
        }
        /// <summary>
        /// 重载dataGridView左侧窗口
        /// </summary>
        private void InitAxisDataGridLeftView(DataGridView  dgv)
        {
            //表格标题栏
            var strlist = new List<string>();
            string titleText = this.Text;
            strlist.Clear();

            // Axis count recounted from the table instead of taken from m_totalAxisNum, so the
            // columns follow the table's current 配置类型 "0" row. Values below 2 are raised to 2 just
            // as in configControl_Load.
            int totalAxisNum = 2;//运动控制卡可用轴数
            //配置标题栏
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string configType = row["配置类型"].ToString();
                    if (configType == "0")
                    {
                        string counts = row["轴数"].ToString();//卡号相同的轴数可能不同,table中正确的轴数
                        totalAxisNum = (int)int.Parse(counts);
                        if (totalAxisNum < 2)
                        {
                            totalAxisNum = 2;//最少两行
                        }

                        // Each 配置类型 "0" row inserts a full header set: a label column at index 0
                        // and one column per axis after it, so two such rows would give two sets.
                        // The label column's header passes through GetGridContext; the axis
                        // headers do not.
                        DataGridViewColumn column = new DataGridViewTextBoxColumn();
                        column.HeaderText = "参数项";
                        String tmpString;
                        tmpString = column.HeaderText;
                        GlobalVariables.g_LangManager.GetGridContext(tmpString, ref tmpString);
                        column.HeaderText = tmpString;
                        column.SortMode = DataGridViewColumnSortMode.NotSortable;
                        // Frozen keeps the label column in view while the axis columns are
                        // scrolled sideways.
                        column.Frozen = true;
                        column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                        column.DefaultCellStyle.BackColor = Color.LightGray;
                        // Width is read before the column joins the grid, so column.Width is the
                        // default of 100 px for a new column. Example with the designer width
                        // 1015: 1015 - 100 - 25 = 890 px shared by the axis columns.
                        int initWidth = (int)dgv.Width - column.Width - 25;
                        dgv.Columns.Insert(0, column);

                        // Headers run from "#0" to "#(n-1)" while the table numbers axes from 1,
                        // so the grid column at index k (header "#k-1") belongs to table 轴数 k.
                        // writeTable depends on this by matching 轴数 against e.ColumnIndex.
                        for (int i = 0; i < totalAxisNum; i++)
                        {
                            column = new DataGridViewTextBoxColumn();
                            column.HeaderText = "#" + i.ToString();
                            // Integer division spreads initWidth over every axis with no cap: 890
                            // / 4 = 222 px each, 890 / 16 = 55 px each. The Right builders cap the
                            // divisor at 4 instead.
                            column.Width = initWidth / totalAxisNum;
                            column.SortMode = DataGridViewColumnSortMode.NotSortable;
                            column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                            column.DefaultCellStyle.BackColor = SystemColors.Window;
                           
                            dgv.Columns.Insert(i + 1, column);
                        }
                    }
                }
            }
            // Rows are cleared and the data source dropped before rows are added by hand below;
            // the grid is not bound to m_table, and changes reach the table only through the
            // CellValueChanged handlers.
            dgv.Rows.Clear();//初始行要置空
            dgv.DataSource = null;//初始化数据源
            //配置行
            if (m_table.Rows.Count > 0)
            {
                // Every table row is a candidate, but only 配置类型 "1" rows at 级别 "1" start a grid
                // row: those with 轴数 "0" become group heads and those with 轴数 "1" become
                // single-level items. Rows at 级别 "2" and rows for other axes are pulled in by the
                // nested scans.
                foreach (DataRow row in m_table.Rows)
                {
                    string configType = row["配置类型"].ToString();
                    string configName = row["配置名称"].ToString();
                    String tmpString;
                    // Name, item and value all pass through GetGridContext here and again in the
                    // inner scans, so outer and inner rows are matched on translated text and the
                    // grid shows translated labels and values.
                    tmpString = configName;
                    GlobalVariables.g_LangManager.GetGridContext(tmpString, ref tmpString);
                    configName = tmpString;
                    string configItem = row["配置项"].ToString();
                    tmpString = configItem;
                    GlobalVariables.g_LangManager.GetGridContext(tmpString, ref tmpString);
                    configItem = tmpString;
                    string configLevel = row["级别"].ToString();
                    string configValue = row["配置值"].ToString();
                    tmpString = configValue;
                    GlobalVariables.g_LangManager.GetGridContext(tmpString, ref tmpString);
                    configValue = tmpString;
                    string configControl = row["控件类型"].ToString();
                    string axixNumber = row["轴数"].ToString();//0~65535

                    // Group head: its own grid row holds only the bold label, and it collects one
                    // child row for each sub-item found in the scan below.
                    if (configType == "1" && configLevel == "1" && axixNumber == "0")
                    {
                        // IsCollapse is set true for group heads and false for single-level rows;
                        // what the flag does is decided inside CollapseDataGridViewRow.
                        CollapseDataGridViewRow dgvRow = new CollapseDataGridViewRow();
                        dgvRow.DefaultCellStyle.BackColor = Color.LightGray;
                        dgvRow.IsCollapse = true;
                        DataGridViewTextBoxCell buttonCell = new DataGridViewTextBoxCell();
                        buttonCell.Value = configItem;
                        //以下两行是为了将该CELL字体改为粗体
                        Font ft=new Font(dgv.DefaultCellStyle.Font,dgv.DefaultCellStyle.Font.Style|FontStyle.Bold);//设置粗体；例如Com
                        buttonCell.Style.Font= ft;//设置粗体；例如Com

                        dgvRow.Cells.Add(buttonCell);
                        // The whole head row is read-only. That makes CellPainting cover its value
                        // cells with the grid image, and CellFormatting gives the gray selection
                        // color when one of its cells is current.
                        dgvRow.ReadOnly = true;
                     
                        // Sub-items are found by scanning for 级别 "2" rows of the same translated
                        // 配置名称 whose 轴数 is "1". A sub-item that has no axis-1 row gets no child
                        // row, even if rows exist for later axes.
                        foreach (DataRow row2 in m_table.Rows)
                        {
                            string configType2 = row2["配置类型"].ToString();
                            string configName2 = row2["配置名称"].ToString();
                            String tmpString2;
                            tmpString2 = configName2;
                            GlobalVariables.g_LangManager.GetGridContext(tmpString2, ref tmpString2);
                            configName2 = tmpString2;
                            string configItem2 = row2["配置项"].ToString();
                            tmpString2 = configItem2;
                            GlobalVariables.g_LangManager.GetGridContext(tmpString2, ref tmpString2);
                            configItem2 = tmpString2;
                            string configLevel2 = row2["级别"].ToString();
                            string configValue2 = row2["配置值"].ToString();
                            string configControl2 = row2["控件类型"].ToString();
                            tmpString2 = configValue2;
                            GlobalVariables.g_LangManager.GetGridContext(tmpString2, ref tmpString2);
                            configValue2 = tmpString2;
                            string axixNumber2 = row2["轴数"].ToString();//0~65535
                            //构建cell
                            if (configType2 == "1" && configName2 == configName && configLevel2 == "2" && axixNumber2 == "1")
                            {
                                // One child row per sub-item. Cell 0 is the read-only label, and
                                // the axis cells are appended one axis after another, so cell k
                                // lines up with grid column k only when each axis adds exactly one
                                // cell.
                                DataGridViewRow mrow = new DataGridViewRow();

                                DataGridViewTextBoxCell subItemCell = new DataGridViewTextBoxCell();
                                subItemCell.Value = configItem2;
                                mrow.Cells.Add(subItemCell);
                                subItemCell.ReadOnly = true;
                                // For each axis 1..n the whole table is scanned again. An axis
                                // with no matching row, or whose row has 控件类型 0, adds no cell, and
                                // the later cells then sit one column further left.
                                for (int i = 1; i <= totalAxisNum; i++)
                                {
                                    foreach (DataRow row3 in m_table.Rows)
                                    {
                                        String configType3 = row3["配置类型"].ToString();
                                        String configName3 = row3["配置名称"].ToString();
                                        String tmpString3;
                                        tmpString3 = configName3;
                                        GlobalVariables.g_LangManager.GetGridContext(tmpString3, ref tmpString3);
                                        configName3 = tmpString3;
                                        String configItem3 = row3["配置项"].ToString();
                                        tmpString3 = configItem3;
                                        GlobalVariables.g_LangManager.GetGridContext(tmpString3, ref tmpString3);
                                        configItem3 = tmpString3;
                                        String configLevel3 = row3["级别"].ToString();
                                        String configValue3 = row3["配置值"].ToString();
                                        String configControl3 = row3["控件类型"].ToString();
                                        String buttonName = row3["内容"].ToString();
                                        // 控件类型 and 轴数 are parsed for every scanned row before the
                                        // match test, so non-integer text in either column of any
                                        // table row throws FormatException and stops the grid
                                        // build.
                                        int configControType3 = int.Parse(configControl3);
                                        string axixNumber3 = row3["轴数"].ToString();//0~65535
                                        int axisCount = int.Parse(axixNumber3);
                                        tmpString3 = configValue3;
                                        GlobalVariables.g_LangManager.GetGridContext(tmpString3, ref tmpString3);
                                        configValue3 = tmpString3;
                                        // A cell is added when the row has 配置类型 "1", the same
                                        // translated name and item, 级别 "2" and 轴数 equal to the
                                        // current axis. Several rows matching one axis each add a
                                        // cell.
                                        if (configType3 == "1" && configName3 == configName && configItem3 == configItem2 && configLevel3 == "2" && axisCount == i)
                                        {
                                                // 控件类型 chooses the cell: 0 adds nothing, 1 a text
                                                // box, 2 a combo box, 3 a check box and 4 a button.
                                                // Any other number also adds nothing.
                                                switch (configControType3)
                                                {
                                                    case 0:
                                                        break;
                                                    case 1:
                                                        DataGridViewTextBoxCell cell = new DataGridViewTextBoxCell();
                                                        cell.Value = configValue3;
                                                        mrow.Cells.Add(cell);
                                                        break;
                                                    case 2:
                                                        DataGridViewComboBoxCell cbcell = new DataGridViewComboBoxCell();

                                                        // 内容 holds the choices separated by ';'. For example
                                                        // "低电平;高电平" gives two items, and each is translated
                                                        // before it is added. The cell value is the
                                                        // translated 配置值 and is not checked against the item
                                                        // list here.
                                                        string[] buttonChoose = buttonName.Split(';');
                                                        cbcell.Value = configValue3;//配置值，选项框中的数据
                                                        int len=buttonChoose.Count();
                                                        for (int j = 0;j<len; j++)
                                                        {
                                                            tmpString = buttonChoose[j];
                                                            GlobalVariables.g_LangManager.GetGridContext(tmpString, ref tmpString);
                                                            buttonChoose[j] = tmpString;
                                                            cbcell.Items.Add(buttonChoose[j]);
                                                        }

                                                       

                                                        mrow.Cells.Add(cbcell);
                                                        break;

                                                    case 3:
                                                        // Any 配置值 other than the exact text "0" gives a
                                                        // ticked box: "1" → true, "" → true, "0" → false.
                                                        // writeTable later turns the box state back into "0"
                                                        // or "1".
                                                        DataGridViewCheckBoxCell ckCell = new DataGridViewCheckBoxCell();
                                                        ckCell.Value = true;
                                                        if (configValue3 == "0")
                                                            ckCell.Value = false;
                                                        mrow.Cells.Add(ckCell);
                                                        break;

                                                    case 4:
                                                        // Button cells get no value here, and no click
                                                        // handling for them is wired in this control.
                                                        DataGridViewButtonCell bcell = new DataGridViewButtonCell();
                                                        mrow.Cells.Add(bcell);
                                                        break;
                                                }
                                             
                                        }
                                    }
                                }
                                // The child row goes into the head row's own Rows collection, not
                                // into the grid.
                                dgvRow.Rows.Add(mrow);
                                 
                            }

                        }
                        // The head row is added only after all its children are attached, so it
                        // enters the grid with them.
                        dgv.Rows.Add(dgvRow);
                    }
                    //单级参数
  
                    if (configType == "1" && configLevel == "1" && axixNumber == "1")
                    {
                        // Single-level item: one row holding the bold label followed by axis cells
                        // taken from 级别 "1" rows with the same name and item, built with the same
                        // 控件类型 rules as the child rows.
                        CollapseDataGridViewRow dgvRow = new CollapseDataGridViewRow();
                        dgvRow.IsCollapse = false;//配置项目均不隐藏
                        DataGridViewTextBoxCell buttonCell2 = new DataGridViewTextBoxCell();
                        buttonCell2.Value = configItem;
                        Font ft = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);
                        buttonCell2.Style.Font = ft;

                        dgvRow.Cells.Add(buttonCell2);
                        buttonCell2.ReadOnly = true;
                        for (int i = 1; i <= totalAxisNum; i++)
                        {
                            foreach (DataRow row3 in m_table.Rows)
                            {
                                String configType3 = row3["配置类型"].ToString();
                                String configName3 = row3["配置名称"].ToString();
                                String tmpString3;
                                tmpString3 = configName3;
                                GlobalVariables.g_LangManager.GetGridContext(tmpString3, ref tmpString3);
                                configName3 = tmpString3;
                                String configItem3 = row3["配置项"].ToString();
                                tmpString3 = configItem3;
                                GlobalVariables.g_LangManager.GetGridContext(tmpString3, ref tmpString3);
                                configItem3 = tmpString3;
                                String configLevel3 = row3["级别"].ToString();
                                String configValue3 = row3["配置值"].ToString();
                                String configControl3 = row3["控件类型"].ToString();
                                String buttonName = row3["内容"].ToString();
                                int configControType3 = int.Parse(configControl3);
                                string axixNumber3 = row3["轴数"].ToString();//0~65535
                                int axisCount = int.Parse(axixNumber3);
                                tmpString3 = configValue3;
                                GlobalVariables.g_LangManager.GetGridContext(tmpString3, ref tmpString3);
                                configValue3 = tmpString3;
                                // Same test as for child rows but with 级别 "1" and the outer row's
                                // own 配置项; 配置类型 must again be "1".
                                if (configType3 == "1" && configName3 == configName && configItem3== configItem && configLevel3 == "1" && axisCount == i)
                                {
                                    switch (configControType3)
                                    {
                                        case 0:
                                            break;
                                        case 1:
                                            DataGridViewTextBoxCell cell = new DataGridViewTextBoxCell();
                                            cell.Value = configValue3;
                                            dgvRow.Cells.Add(cell);
                                            break;
                                        case 2:
                                            DataGridViewComboBoxCell cbcell = new DataGridViewComboBoxCell();

                                            string[] buttonChoose = buttonName.Split(';');
                                            cbcell.Value = configValue3;//配置值，选项框中的数据
                                            int len = buttonChoose.Count();
                                            for (int j = 0; j < len; j++)
                                            {
                                                tmpString = buttonChoose[j];
                                                GlobalVariables.g_LangManager.GetGridContext(tmpString, ref tmpString);
                                                buttonChoose[j] = tmpString;
                                                cbcell.Items.Add(buttonChoose[j]);
                                            }
                                            dgvRow.Cells.Add(cbcell);
                                            break;

                                        case 3:
                                            DataGridViewCheckBoxCell ckCell = new DataGridViewCheckBoxCell();
                                            ckCell.Value = true;
                                            if (configValue3 == "0")
                                                ckCell.Value = false;
                                            dgvRow.Cells.Add(ckCell);
                                            break;

                                        case 4:
                                            DataGridViewButtonCell bcell = new DataGridViewButtonCell();
                                            dgvRow.Cells.Add(bcell);
                                            break;
                                    }
                                }
                            }
                            
                        }
                        
                      
                        dgv.Rows.Add(dgvRow);
                    }
                }
            }
         }




        /// <summary>
        /// 重载dataGridView右侧窗口
        /// </summary>
        private void InitAxisDataGridRightView(DataGridView dgv)
        {
            //表格标题栏
            var strlist = new List<string>();
            strlist.Clear();

            // Builds the same two-level layout as InitAxisDataGridLeftView but from 配置类型 "2" rows,
            // with untranslated headers and table text and with axis column widths capped.
            int totalAxisNum = 2;//运动控制卡可用轴数
            //配置标题栏
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string configType = row["配置类型"].ToString();
                    if (configType == "0")
                    {
                        string counts = row["轴数"].ToString();//卡号相同的轴数可能不同
                        totalAxisNum = (int)int.Parse(counts);
                        if (totalAxisNum < 2)
                        {
                            totalAxisNum = 2;//最少两行
                        }

                        DataGridViewColumn column = new DataGridViewTextBoxColumn();
                        column.HeaderText = "参数项";
                        column.SortMode = DataGridViewColumnSortMode.NotSortable;
                        column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                        column.DefaultCellStyle.BackColor = Color.LightGray;
                        int initWidth = (int)dgv.Width - column.Width - 25;
                        dgv.Columns.Insert(0, column);

                        for (int i = 0; i < totalAxisNum; i++)
                        {
                            column = new DataGridViewTextBoxColumn();
                            column.HeaderText = "#" + i.ToString();
                            column.Width = initWidth / totalAxisNum;
                            // Caps the divisor at 4: with 8 axes and initWidth 890 each column is
                            // 890 / 4 = 222 px instead of 111, so the columns past the fourth lie
                            // beyond the visible width.
                            if (totalAxisNum > 4)
                            {
                                column.Width = initWidth / 4;

                            }
                            column.SortMode = DataGridViewColumnSortMode.NotSortable;
                            column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                            dgv.Columns.Insert(i + 1, column);
                        }
                    }
                }
            }
            dgv.Rows.Clear();//初始行要置空
            dgv.DataSource = null;//初始化数据源
            //配置行
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string configType = row["配置类型"].ToString();
                    string configName = row["配置名称"].ToString();
                    string configItem = row["配置项"].ToString();
                    string configLevel = row["级别"].ToString();
                    string configValue = row["配置值"].ToString();
                    string configControl = row["控件类型"].ToString();

                    string axixNumber = row["轴数"].ToString();//0~65535

                    // Group heads and single-level items are chosen by 配置类型 "2"; names, items and
                    // values are compared and shown as stored, without GetGridContext.
                    if (configType == "2" && configLevel == "1" && axixNumber == "0")
                    {
                        CollapseDataGridViewRow dgvRow = new CollapseDataGridViewRow();
                        dgvRow.DefaultCellStyle.BackColor = Color.LightGray;
                        dgvRow.IsCollapse = true;
                        DataGridViewTextBoxCell buttonCell = new DataGridViewTextBoxCell();
                        buttonCell.Value = configItem;
                        Font ft = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);//设置粗体；例如Com
                        buttonCell.Style.Font = ft;//设置粗体；例如Com

                        dgvRow.Cells.Add(buttonCell);
                        dgvRow.ReadOnly = true;
                        foreach (DataRow row2 in m_table.Rows)
                        {
                            string configType2 = row2["配置类型"].ToString();
                            string configName2 = row2["配置名称"].ToString();
                            string configItem2 = row2["配置项"].ToString();
                            string configLevel2 = row2["级别"].ToString();
                            string configValue2 = row2["配置值"].ToString();
                            string configControl2 = row2["控件类型"].ToString();

                            string axixNumber2 = row2["轴数"].ToString();//0~65535
                            //构建cell
                            if (configName2 == configName && configLevel2 == "2" && axixNumber2 == "1")
                            {
                                // Sub-items here are matched on name, 级别 "2" and 轴数 "1", and the
                                // per-axis scan below compares name, item, level and axis; 配置类型 is
                                // not compared in either scan.
                                DataGridViewRow mrow = new DataGridViewRow();

                                DataGridViewTextBoxCell subItemCell = new DataGridViewTextBoxCell();
                                subItemCell.Value = configItem2;
                                mrow.Cells.Add(subItemCell);
                                subItemCell.ReadOnly = true;
                                for (int i = 1; i <= totalAxisNum; i++)
                                {
                                    foreach (DataRow row3 in m_table.Rows)
                                    {
                                        String configType3 = row3["配置类型"].ToString();
                                        String configName3 = row3["配置名称"].ToString();
                                        String configItem3 = row3["配置项"].ToString();
                                        String configLevel3 = row3["级别"].ToString();
                                        String configValue3 = row3["配置值"].ToString();
                                        String configControl3 = row3["控件类型"].ToString();
                                        String buttonName = row3["内容"].ToString();
                                        int configControType3 = int.Parse(configControl3);
                                        string axixNumber3 = row3["轴数"].ToString();//0~65535
                                        int axisCount = int.Parse(axixNumber3);
                                        if (configName3 == configName && configItem3 == configItem2 && configLevel3 == "2" && axisCount == i)
                                        {
                                            switch (configControType3)
                                            {
                                                case 0:
                                                    break;
                                                case 1:
                                                    DataGridViewTextBoxCell cell = new DataGridViewTextBoxCell();
                                                    cell.Value = configValue3;
                                                    mrow.Cells.Add(cell);
                                                    break;
                                                case 2:
                                                    DataGridViewComboBoxCell cbcell = new DataGridViewComboBoxCell();

                                                    string[] buttonChoose = buttonName.Split(';');
                                                    // Combo choices in this group branch go through
                                                    // GetGridContext, while the single-level branch
                                                    // below adds the raw 内容 parts.
                                                    cbcell.Value = configValue3;//配置值，选项框中的数据
                                                    int len = buttonChoose.Count();
                                                    for (int j = 0; j < len; j++)
                                                    {
                                                        String tmpString = buttonChoose[j];
                                                        GlobalVariables.g_LangManager.GetGridContext(tmpString, ref tmpString);
                                                        buttonChoose[j] = tmpString;
                                                        cbcell.Items.Add(buttonChoose[j]);
                                                    }

                                                    mrow.Cells.Add(cbcell);
                                                    break;

                                                case 3:
                                                    DataGridViewCheckBoxCell ckCell = new DataGridViewCheckBoxCell();
                                                    ckCell.Value = true;
                                                    if (configValue3 == "0")
                                                        ckCell.Value = false;
                                                    mrow.Cells.Add(ckCell);
                                                    break;

                                                case 4:
                                                    DataGridViewButtonCell bcell = new DataGridViewButtonCell();
                                                    mrow.Cells.Add(bcell);
                                                    break;

                                            }

                                        }
                                    }
                                }
                                dgvRow.Rows.Add(mrow);

                            }
                        }
                        dgv.Rows.Add(dgvRow);
                    }
                    // Single-level rows for 配置类型 "2": a bold read-only label and one cell per
                    // matching 级别 "1" row for each axis.
                    if (configType == "2" && configLevel == "1" && axixNumber == "1")
                    {
                        CollapseDataGridViewRow dgvRow = new CollapseDataGridViewRow();
                        dgvRow.IsCollapse = false;//配置项目均不隐藏
                        DataGridViewTextBoxCell buttonCell2 = new DataGridViewTextBoxCell();
                        buttonCell2.Value = configItem;
                        Font ft = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);
                        buttonCell2.Style.Font = ft;

                        dgvRow.Cells.Add(buttonCell2);
                        buttonCell2.ReadOnly = true;
                        for (int i = 1; i <= totalAxisNum; i++)
                        {
                            foreach (DataRow row3 in m_table.Rows)
                            {
                                String configType3 = row3["配置类型"].ToString();
                                String configName3 = row3["配置名称"].ToString();
                                String configItem3 = row3["配置项"].ToString();
                                String configLevel3 = row3["级别"].ToString();
                                String configValue3 = row3["配置值"].ToString();
                                String configControl3 = row3["控件类型"].ToString();
                                String buttonName = row3["内容"].ToString();
                                int configControType3 = int.Parse(configControl3);
                                string axixNumber3 = row3["轴数"].ToString();//0~65535
                                int axisCount = int.Parse(axixNumber3);
                                if (configName3 == configName && configItem3 == configItem && configLevel3 == "1" && axisCount == i)
                                {
                                    switch (configControType3)
                                    {
                                        case 0:
                                            break;
                                        case 1:
                                            DataGridViewTextBoxCell cell = new DataGridViewTextBoxCell();
                                            cell.Value = configValue3;
                                            dgvRow.Cells.Add(cell);
                                            break;
                                        case 2:
                                            DataGridViewComboBoxCell cbcell = new DataGridViewComboBoxCell();

                                            string[] buttonChoose = buttonName.Split(';');
                                            cbcell.Value = configValue3;//配置值，选项框中的数据
                                            int len = buttonChoose.Count();
                                            for (int j = 0; j < len; j++)
                                            {
                                                // Choices are added exactly as split from 内容,
                                                // without translation.
                                                cbcell.Items.Add(buttonChoose[j]);
                                            }
                                            dgvRow.Cells.Add(cbcell);
                                            break;

                                        case 3:
                                            DataGridViewCheckBoxCell ckCell = new DataGridViewCheckBoxCell();
                                            ckCell.Value = true;
                                            if (configValue3 == "0")
                                                ckCell.Value = false;
                                            dgvRow.Cells.Add(ckCell);
                                            break;

                                        case 4:
                                            DataGridViewButtonCell bcell = new DataGridViewButtonCell();
                                            dgvRow.Cells.Add(bcell);
                                            break;
                                    }
                                }
                            }

                        }


                        dgv.Rows.Add(dgvRow);
                    }
                }
            }
        }



        /// <summary>
        /// 重载dataGridView左侧窗口
        /// </summary>
        private void InitCommonConfigLeftView(DataGridView dgv)
        {
            //表格标题栏
            var strlist = new List<string>();
            strlist.Clear();

            // Builds commonConfigLeft from 配置类型 "3" rows: a label column plus a single value
            // column, with table text shown untranslated.
            int totalAxisNum = 2;//运动控制卡可用轴数
            //配置标题栏
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string configType = row["配置类型"].ToString();
                    if (configType == "0")
                    {
                        string counts = row["轴数"].ToString();//配置轴数垂直排列
                        totalAxisNum = (int)int.Parse(counts);
                        if (totalAxisNum < 2)
                        {
                            totalAxisNum = 2;//最少两行
                        }

                        DataGridViewColumn column = new DataGridViewTextBoxColumn();
                        column.HeaderText = "参数项";
                        column.SortMode = DataGridViewColumnSortMode.NotSortable;
                        column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                        column.DefaultCellStyle.BackColor = Color.LightGray;
                        int initWidth = 0;
                        // With the designer width 413 and the 100 px default column: 413 - 100 -
                        // 25 = 288 px for the single value column.
                        initWidth = (int)dgv.Width - column.Width - 25;
                        dgv.Columns.Insert(0, column);


                        // A single value column with an empty header is inserted whatever the axis
                        // count; the count still decides how many axes each row scans for cells
                        // below.
                        column = new DataGridViewTextBoxColumn();
                        column.HeaderText = "";
                        column.Width = initWidth;
                        column.SortMode = DataGridViewColumnSortMode.NotSortable;
                        column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                        dgv.Columns.Insert(1, column);
                    }
                }
            }
            dgv.Rows.Clear();//初始行要置空
            dgv.DataSource = null;//初始化数据源
            //配置行
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string configType = row["配置类型"].ToString();
                    string configName = row["配置名称"].ToString();
                    string configItem = row["配置项"].ToString();
                    string configLevel = row["级别"].ToString();
                    string configValue = row["配置值"].ToString();
                    string configControl = row["控件类型"].ToString();
                    string axixNumber = row["轴数"].ToString();//0~65535
                    // Group heads are 配置类型 "3", 级别 "1" and 轴数 "0"; single-level items further down
                    // are the same with 轴数 "1".
                    if (configType == "3" && configLevel == "1" && axixNumber == "0")
                    {
                        CollapseDataGridViewRow dgvRow = new CollapseDataGridViewRow();
                        dgvRow.DefaultCellStyle.BackColor = Color.LightGray;
                        dgvRow.IsCollapse = true;
                        DataGridViewTextBoxCell buttonCell = new DataGridViewTextBoxCell();
                        buttonCell.Value = configItem;
                        Font ft = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);//设置粗体；例如Com
                        buttonCell.Style.Font = ft;//设置粗体；例如Com

                        dgvRow.Cells.Add(buttonCell);
                        dgvRow.ReadOnly = true;
                        foreach (DataRow row2 in m_table.Rows)
                        {
                            string configType2 = row2["配置类型"].ToString();
                            string configName2 = row2["配置名称"].ToString();
                            string configItem2 = row2["配置项"].ToString();
                            string configLevel2 = row2["级别"].ToString();
                            string configValue2 = row2["配置值"].ToString();
                            string configControl2 = row2["控件类型"].ToString();
                            string axixNumber2 = row2["轴数"].ToString();//0~65535
                            //构建cell
                            if (configType2 == "3" && configName2 == configName && configLevel2 == "2" && axixNumber2 == "1")
                            {
                                // Children need 配置类型 "3", the same name, 级别 "2" and 轴数 "1"; the
                                // per-axis scan below compares name, item, level and axis.
                                DataGridViewRow mrow = new DataGridViewRow();

                                DataGridViewTextBoxCell subItemCell = new DataGridViewTextBoxCell();
                                subItemCell.Value = configItem2;
                                mrow.Cells.Add(subItemCell);
                                subItemCell.ReadOnly = true;
                                for (int i = 1; i <= totalAxisNum; i++)
                                {
                                    foreach (DataRow row3 in m_table.Rows)
                                    {
                                        String configType3 = row3["配置类型"].ToString();
                                        String configName3 = row3["配置名称"].ToString();
                                        String configItem3 = row3["配置项"].ToString();
                                        String configLevel3 = row3["级别"].ToString();
                                        String configValue3 = row3["配置值"].ToString();
                                        String configControl3 = row3["控件类型"].ToString();
                                        String buttonName = row3["内容"].ToString();
                                        int configControType3 = int.Parse(configControl3);
                                        string axixNumber3 = row3["轴数"].ToString();//0~65535
                                        int axisCount = int.Parse(axixNumber3);
                                        if (configName3 == configName && configItem3 == configItem2 && configLevel3 == "2" && axisCount == i)
                                        {
                                            switch (configControType3)
                                            {
                                                case 0:
                                                    break;
                                                case 1:
                                                    DataGridViewTextBoxCell cell = new DataGridViewTextBoxCell();
                                                    cell.Value = configValue3;
                                                    mrow.Cells.Add(cell);
                                                    break;
                                                case 2:
                                                    DataGridViewComboBoxCell cbcell = new DataGridViewComboBoxCell();

                                                    string[] buttonChoose = buttonName.Split(';');
                                                    cbcell.Value = configValue3;//配置值，选项框中的数据
                                                    int len = buttonChoose.Count();
                                                    for (int j = 0; j < len; j++)
                                                    {
                                                        // Choices are added as split from 内容, untranslated,
                                                        // as everywhere in this method.
                                                        cbcell.Items.Add(buttonChoose[j]);
                                                    }

                                                    mrow.Cells.Add(cbcell);
                                                    break;

                                                case 3:
                                                    DataGridViewCheckBoxCell ckCell = new DataGridViewCheckBoxCell();
                                                    ckCell.Value = true;
                                                    if (configValue3 == "0")
                                                        ckCell.Value = false;
                                                    mrow.Cells.Add(ckCell);
                                                    break;

                                                case 4:
                                                    DataGridViewButtonCell bcell = new DataGridViewButtonCell();
                                                    mrow.Cells.Add(bcell);
                                                    break;
                                            }

                                        }
                                    }

                                }
                                dgvRow.Rows.Add(mrow);

                            }

                        }
                        dgv.Rows.Add(dgvRow);
                    }
                    //单级参数
                    if (configType == "3" && configLevel == "1" && axixNumber == "1")
                    {
                      
                        CollapseDataGridViewRow dgvRow = new CollapseDataGridViewRow();
                        dgvRow.IsCollapse = false;//配置项目均不隐藏
                        DataGridViewTextBoxCell buttonCell2 = new DataGridViewTextBoxCell();
                        buttonCell2.Value = configItem;
                        Font ft = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);
                        buttonCell2.Style.Font = ft;

                        dgvRow.Cells.Add(buttonCell2);
                        buttonCell2.ReadOnly = true;
                        for (int i = 1; i <= totalAxisNum; i++)
                        {
                            foreach (DataRow row3 in m_table.Rows)
                            {
                                String configType3 = row3["配置类型"].ToString();
                                String configName3 = row3["配置名称"].ToString();
                                String configItem3 = row3["配置项"].ToString();
                                String configLevel3 = row3["级别"].ToString();
                                String configValue3 = row3["配置值"].ToString();
                                String configControl3 = row3["控件类型"].ToString();
                                String buttonName = row3["内容"].ToString();
                                int configControType3 = int.Parse(configControl3);
                                string axixNumber3 = row3["轴数"].ToString();//0~65535
                                int axisCount = int.Parse(axixNumber3);
                                // Single-level cells require 配置类型 "3" as well as the same name and
                                // item, 级别 "1" and the current axis.
                                if (configType3 == "3"&&configName3 == configName && configItem3 == configItem && configLevel3 == "1" && axisCount == i)
                                {
                                    switch (configControType3)
                                    {
                                        case 0:
                                            break;
                                        case 1:
                                            DataGridViewTextBoxCell cell = new DataGridViewTextBoxCell();
                                            cell.Value = configValue3;
                                            dgvRow.Cells.Add(cell);
                                            break;
                                        case 2:
                                            DataGridViewComboBoxCell cbcell = new DataGridViewComboBoxCell();

                                            string[] buttonChoose = buttonName.Split(';');
                                            cbcell.Value = configValue3;//配置值，选项框中的数据
                                            int len = buttonChoose.Count();
                                            for (int j = 0; j < len; j++)
                                            {
                                                cbcell.Items.Add(buttonChoose[j]);
                                            }
                                            dgvRow.Cells.Add(cbcell);
                                            break;

                                        case 3:
                                            DataGridViewCheckBoxCell ckCell = new DataGridViewCheckBoxCell();
                                            ckCell.Value = true;
                                            if (configValue3 == "0")
                                                ckCell.Value = false;
                                            dgvRow.Cells.Add(ckCell);
                                            break;

                                        case 4:
                                            DataGridViewButtonCell bcell = new DataGridViewButtonCell();
                                            dgvRow.Cells.Add(bcell);
                                            break;
                                    }
                                }
                            }

                        }

                       
                        dgv.Rows.Add(dgvRow);
                    }
                }
            }
        }

        /// <summary>
        /// 重载dataGridView右侧窗口
        /// </summary>
        private void InitCommonConfigRightView(DataGridView dgv)
        {
            //表格标题栏
            var strlist = new List<string>();
            strlist.Clear();

            // Same two-level layout as the common left builder but for 配置类型 "4", with a "配置" label
            // column and one empty-headed column per axis.
            int totalAxisNum = 2;//运动控制卡可用轴数
            //配置标题栏
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string configType = row["配置类型"].ToString();
                    if (configType == "0")
                    {
                        string counts = row["轴数"].ToString();
                        totalAxisNum = (int)int.Parse(counts);
                        if (totalAxisNum < 2)
                        {
                            totalAxisNum = 2;//最少两行
                        }

                        DataGridViewColumn column = new DataGridViewTextBoxColumn();
                        column.HeaderText = "配置";
                        column.SortMode = DataGridViewColumnSortMode.NotSortable;

                        int initWidth = (int)dgv.Width - column.Width - 25;
                        dgv.Columns.Insert(0, column);
                        for (int i = 0; i < totalAxisNum; i++)
                        {
                            column = new DataGridViewTextBoxColumn();
                            column.HeaderText = "";
                            column.Width = initWidth / totalAxisNum;
                            // Same cap as the axis Right builder: more than 4 axes still gives
                            // each column a quarter of initWidth.
                            if (totalAxisNum > 4)
                            {
                                column.Width = initWidth / 4;

                            }
                            column.SortMode = DataGridViewColumnSortMode.NotSortable;

                            dgv.Columns.Insert(i + 1, column);
                        }
                    }
                }
            }
            dgv.Rows.Clear();//初始行要置空
            dgv.DataSource = null;//初始化数据源
            //配置行
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string configType = row["配置类型"].ToString();
                    string configName = row["配置名称"].ToString();
                    string configItem = row["配置项"].ToString();
                    string configLevel = row["级别"].ToString();
                    string configValue = row["配置值"].ToString();
                    string configControl = row["控件类型"].ToString();

                    string axixNumber = row["轴数"].ToString();//0~65535

                    // Group heads are 配置类型 "4", 级别 "1" and 轴数 "0"; the single-level branch below
                    // uses 轴数 "1".
                    if (configType == "4" && configLevel == "1" && axixNumber == "0")
                    {
                        CollapseDataGridViewRow dgvRow = new CollapseDataGridViewRow();
                        dgvRow.DefaultCellStyle.BackColor = Color.LightGray;
                        dgvRow.IsCollapse = true;
                        DataGridViewTextBoxCell buttonCell = new DataGridViewTextBoxCell();
                        buttonCell.Value = configItem;
                        Font ft = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);//设置粗体；例如Com
                        buttonCell.Style.Font = ft;//设置粗体；例如Com

                        dgvRow.Cells.Add(buttonCell);
                        dgvRow.ReadOnly = true;
                        foreach (DataRow row2 in m_table.Rows)
                        {
                            string configType2 = row2["配置类型"].ToString();
                            string configName2 = row2["配置名称"].ToString();
                            string configItem2 = row2["配置项"].ToString();
                            string configLevel2 = row2["级别"].ToString();
                            string configValue2 = row2["配置值"].ToString();
                            string configControl2 = row2["控件类型"].ToString();
                            string axixNumber2 = row2["轴数"].ToString();//0~65535
                            //构建cell
                            if (configName2 == configName && configLevel2 == "2" && axixNumber2 == "1")
                            {
                                // Children are matched on name, 级别 "2" and 轴数 "1"; 配置类型 is not
                                // part of this test or of the per-axis test below.
                                DataGridViewRow mrow = new DataGridViewRow();

                                DataGridViewTextBoxCell subItemCell = new DataGridViewTextBoxCell();
                                subItemCell.Value = configItem2;
                                mrow.Cells.Add(subItemCell);
                                subItemCell.ReadOnly = true;
                                for (int i = 1; i <= totalAxisNum; i++)
                                {
                                    foreach (DataRow row3 in m_table.Rows)
                                    {
                                        String configType3 = row3["配置类型"].ToString();
                                        String configName3 = row3["配置名称"].ToString();
                                        String configItem3 = row3["配置项"].ToString();
                                        String configLevel3 = row3["级别"].ToString();
                                        String configValue3 = row3["配置值"].ToString();
                                        String configControl3 = row3["控件类型"].ToString();
                                        String buttonName = row3["内容"].ToString();
                                        int configControType3 = int.Parse(configControl3);
                                        string axixNumber3 = row3["轴数"].ToString();//0~65535
                                        int axisCount = int.Parse(axixNumber3);
                                        if (configName3 == configName && configItem3 == configItem2 && configLevel3 == "2" && axisCount == i)
                                        {
                                            switch (configControType3)
                                            {
                                                case 0:
                                                    break;
                                                case 1:
                                                    DataGridViewTextBoxCell cell = new DataGridViewTextBoxCell();
                                                    cell.Value = configValue3;
                                                    mrow.Cells.Add(cell);
                                                    break;
                                                case 2:
                                                    DataGridViewComboBoxCell cbcell = new DataGridViewComboBoxCell();

                                                    string[] buttonChoose = buttonName.Split(';');
                                                    cbcell.Value = configValue3;//配置值，选项框中的数据
                                                    int len = buttonChoose.Count();
                                                    for (int j = 0; j < len; j++)
                                                    {
                                                        cbcell.Items.Add(buttonChoose[j]);
                                                    }

                                                    mrow.Cells.Add(cbcell);
                                                    break;

                                                case 3:
                                                    DataGridViewCheckBoxCell ckCell = new DataGridViewCheckBoxCell();
                                                    ckCell.Value = true;
                                                    if (configValue3 == "0")
                                                        ckCell.Value = false;
                                                    mrow.Cells.Add(ckCell);
                                                    break;

                                                case 4:
                                                    DataGridViewButtonCell bcell = new DataGridViewButtonCell();
                                                    mrow.Cells.Add(bcell);
                                                    break;
                                            }

                                        }
                                    }
                                }
                                dgvRow.Rows.Add(mrow);

                            }
                        }
                        dgv.Rows.Add(dgvRow);
                    }
                    // Single-level rows for 配置类型 "4", built like the other builders with raw combo
                    // choices.
                    if (configType == "4" && configLevel == "1" && axixNumber == "1")
                    {
                        CollapseDataGridViewRow dgvRow = new CollapseDataGridViewRow();
                        dgvRow.IsCollapse = false;//配置项目均不隐藏
                        DataGridViewTextBoxCell buttonCell2 = new DataGridViewTextBoxCell();
                        buttonCell2.Value = configItem;
                        Font ft = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);
                        buttonCell2.Style.Font = ft;

                        dgvRow.Cells.Add(buttonCell2);
                        buttonCell2.ReadOnly = true;
                        for (int i = 1; i <= totalAxisNum; i++)
                        {
                            foreach (DataRow row3 in m_table.Rows)
                            {
                                String configType3 = row3["配置类型"].ToString();
                                String configName3 = row3["配置名称"].ToString();
                                String configItem3 = row3["配置项"].ToString();
                                String configLevel3 = row3["级别"].ToString();
                                String configValue3 = row3["配置值"].ToString();
                                String configControl3 = row3["控件类型"].ToString();
                                String buttonName = row3["内容"].ToString();
                                int configControType3 = int.Parse(configControl3);
                                string axixNumber3 = row3["轴数"].ToString();//0~65535
                                int axisCount = int.Parse(axixNumber3);
                                if (configName3 == configName && configItem3 == configItem && configLevel3 == "1" && axisCount == i)
                                {
                                    switch (configControType3)
                                    {
                                        case 0:
                                            break;
                                        case 1:
                                            DataGridViewTextBoxCell cell = new DataGridViewTextBoxCell();
                                            cell.Value = configValue3;
                                            dgvRow.Cells.Add(cell);
                                            break;
                                        case 2:
                                            DataGridViewComboBoxCell cbcell = new DataGridViewComboBoxCell();

                                            string[] buttonChoose = buttonName.Split(';');
                                            cbcell.Value = configValue3;//配置值，选项框中的数据
                                            int len = buttonChoose.Count();
                                            for (int j = 0; j < len; j++)
                                            {
                                                cbcell.Items.Add(buttonChoose[j]);
                                            }
                                            dgvRow.Cells.Add(cbcell);
                                            break;

                                        case 3:
                                            DataGridViewCheckBoxCell ckCell = new DataGridViewCheckBoxCell();
                                            ckCell.Value = true;
                                            if (configValue3 == "0")
                                                ckCell.Value = false;
                                            dgvRow.Cells.Add(ckCell);
                                            break;

                                        case 4:
                                            DataGridViewButtonCell bcell = new DataGridViewButtonCell();
                                            dgvRow.Cells.Add(bcell);
                                            break;
                                    }
                                }
                            }

                        }


                        dgv.Rows.Add(dgvRow);
                    }
                }
            }
        }

        /// <summary>
        /// 初始化参数配置，从控制卡中提取出，并设置当前配置文件参数值
        /// </summary>
        private void configLoad()
        {
            // -1 means no card: nothing is read and m_table keeps its current values.
            if (m_cardNo == -1)
                return;
            // Narrowing cast in an unchecked context, so values outside 0..65535 wrap modulo
            // 65536, for example 65536 becomes 0.
            ushort cardNo = (ushort)m_cardNo;
            // One slot per axis, slot 0 for card axis 0. Slots that a card branch does not fill
            // stay 0 and are still turned into text by the second pass below.
            ushort[] pulseoutMode = new ushort[m_totalAxisNum];//0-8
            ushort[] counterMode = new ushort[m_totalAxisNum];//0-3
            ushort[] ezMode = new ushort[m_totalAxisNum];//0-1
            ushort[] homeMode = new ushort[m_totalAxisNum];//0-1
            ushort[] homeInmode = new ushort[m_totalAxisNum];//回零模式,0-15
            double[] homeVel = new double[m_totalAxisNum];//0-1   
            ushort[] elMode = new ushort[m_totalAxisNum];//0-3
            ushort[] elLogic = new ushort[m_totalAxisNum];//0-3
            ushort[] elStopMode = new ushort[m_totalAxisNum];//0-1
            ushort[] slEnable = new ushort[m_totalAxisNum];//0-1
            ushort[] slAction = new ushort[m_totalAxisNum];//0-1
            int[] slPositive = new int[m_totalAxisNum];//0-1
            int[] slNegative = new int[m_totalAxisNum];//0-1
            ushort[] almMode = new ushort[m_totalAxisNum];
            ushort[] almLogic = new ushort[m_totalAxisNum];
            ushort[] almEnable = new ushort[m_totalAxisNum];
            ushort[] emgEnable = new ushort[m_totalAxisNum];
            ushort[] emgLogic = new ushort[m_totalAxisNum];
            ushort[] inpEnable = new ushort[m_totalAxisNum];
            ushort[] inpLogic = new ushort[m_totalAxisNum];
            ushort[] dstpEnable = new ushort[m_totalAxisNum];
            ushort[] dstpLogic = new ushort[m_totalAxisNum];
            uint[] dstpDelay = new uint[m_totalAxisNum];
            int[] backlash = new int[m_totalAxisNum];//0~2147483647
            double[] backlashTime = new double[m_totalAxisNum];
            double[] equiv = new double[m_totalAxisNum];

            // I/O map results, three arrays per signal: mapped number, mapped type and filter
            // time. Only the LTDMC branch fills them; for other models they stay 0.
            ushort[] elioaxisno = new ushort[m_totalAxisNum];
            ushort[] nelioaxisno = new ushort[m_totalAxisNum];
            ushort[] orgioaxisno = new ushort[m_totalAxisNum];
            ushort[] almioaxisno = new ushort[m_totalAxisNum];
            ushort[] emgioaxisno = new ushort[m_totalAxisNum];
            ushort[] inpioaxisno = new ushort[m_totalAxisNum];
            ushort[] dstpioaxisno = new ushort[m_totalAxisNum];

            ushort[] pelioaxistype = new ushort[m_totalAxisNum];
            ushort[] nelioaxistype = new ushort[m_totalAxisNum];
            ushort[] orgioaxistype = new ushort[m_totalAxisNum];
            ushort[] almioaxistype = new ushort[m_totalAxisNum];
            ushort[] emgioaxistype = new ushort[m_totalAxisNum];
            ushort[] inpioaxistype = new ushort[m_totalAxisNum];
            ushort[] dstpioaxistype = new ushort[m_totalAxisNum];

            double[] peliofilterTime = new double[m_totalAxisNum];
            double[] nelioFilterTime = new double[m_totalAxisNum];
            double[] orgioFilterTime = new double[m_totalAxisNum];
            double[] almioFilterTime = new double[m_totalAxisNum];
            double[] emgioFilterTime = new double[m_totalAxisNum];
            double[] inpioFilterTime = new double[m_totalAxisNum];
            double[] dstpioFilterTime = new double[m_totalAxisNum];



            // Scratch outputs shared by all axes and overwritten by every call: homeMode1,
            // FilterTime, axis_state, existAxis and DMC3400_AxisCounts. None of them is copied
            // into the table.
            ushort homeMode1 = 0;
            double FilterTime = 0.0;
            ushort axis_state = 0;
            ushort existAxis = 0;

            ushort DMC3400_AxisCounts = 0;
            // First pass: read each card axis 0..n-1 into the arrays. m_cardType decides which
            // CardFunction object and which getters are used; a model that matches no branch
            // leaves every array at 0.
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                ushort axis = (ushort)i;

                // These twelve model names use CardFunction.m_LTDMC, the only branch that also
                // reads I/O maps, INP, DSTP and backlash.
                if (m_cardType == "DMC3400"||m_cardType== "DMC3600" || m_cardType== "DMC3800"||m_cardType== "DMC3C00" || m_cardType== "DMC5600" || m_cardType== "DMC5400" || m_cardType== "DMC5800" || m_cardType== "DMC5C00"||m_cardType=="DMC3410"||m_cardType=="DMC5410"||m_cardType== "DMC5801"|| m_cardType== "DMC5401") //DMC3400系列
                {
                    // The third argument selects which trio of arrays is filled: 0 fills the PEL
                    // arrays, 1 NEL, 2 ORG, 3 EMG, 4 DSTP, 5 ALM and 7 INP; 6 is not read.
                    // confingSend writes back with the same numbers.
                    CardFunction.m_LTDMC.get_AxisIoMap(cardNo, axis, 0, ref pelioaxistype[i], ref elioaxisno[i], ref peliofilterTime[i]);
                    CardFunction.m_LTDMC.get_AxisIoMap(cardNo, axis, 1, ref nelioaxistype[i], ref nelioaxisno[i], ref nelioFilterTime[i]);
                    CardFunction.m_LTDMC.get_AxisIoMap(cardNo, axis, 2, ref orgioaxistype[i], ref orgioaxisno[i], ref orgioFilterTime[i]);
                    CardFunction.m_LTDMC.get_AxisIoMap(cardNo, axis, 3, ref emgioaxistype[i], ref emgioaxisno[i], ref emgioFilterTime[i]);
                    CardFunction.m_LTDMC.get_AxisIoMap(cardNo, axis, 4, ref dstpioaxistype[i], ref dstpioaxisno[i], ref dstpioFilterTime[i]);
                    CardFunction.m_LTDMC.get_AxisIoMap(cardNo, axis, 5, ref almioaxistype[i], ref almioaxisno[i], ref almioFilterTime[i]);
                    CardFunction.m_LTDMC.get_AxisIoMap(cardNo, axis, 7, ref inpioaxistype[i], ref inpioaxisno[i], ref inpioFilterTime[i]);
                    //
                    CardFunction.m_LTDMC.get_pulse_outmode(cardNo, axis, ref pulseoutMode[i]);//1
                    // get_ez_mode and get_home_pin_logic both write into the shared FilterTime, so
                    // per axis only the EZ level and the home pin level are kept.
                    CardFunction.m_LTDMC.get_counter_inmode(cardNo, axis, ref counterMode[i]);//2
                    CardFunction.m_LTDMC.get_ez_mode(cardNo, axis, ref ezMode[i], ref axis_state, ref FilterTime);//3
                    CardFunction.m_LTDMC.get_home_pin_logic(cardNo, axis, ref homeMode[i], ref FilterTime);//4
                    // Per axis only homeVel and homeInmode are kept from get_homemode; its first
                    // and last outputs go to shared scratch variables.
                    CardFunction.m_LTDMC.get_homemode(cardNo, axis, ref existAxis, ref homeVel[i], ref homeInmode[i], ref homeMode1);//5
                    CardFunction.m_LTDMC.get_el_mode(cardNo, axis, ref elMode[i], ref elLogic[i], ref elStopMode[i]);//7,8,9，获取硬件限位
                    // The negative limit is passed before the positive one, and confingSend uses
                    // the same order for set_softlimit.
                    CardFunction.m_LTDMC.get_softlimit(cardNo, axis, ref slEnable[i], ref DMC3400_AxisCounts, ref slAction[i], ref slNegative[i], ref slPositive[i]);//13-16

                    CardFunction.m_LTDMC.get_alm_mode(cardNo, axis, ref almEnable[i], ref almLogic[i], ref almMode[i]);//18-20
                    CardFunction.m_LTDMC.get_emg_mode(cardNo, axis, ref emgEnable[i], ref emgLogic[i]);//24-25
                    CardFunction.m_LTDMC.get_inp_mode(cardNo, axis, ref inpEnable[i], ref inpLogic[i]);//30-31
                    CardFunction.m_LTDMC.get_dstp_mode(cardNo, axis, ref dstpEnable[i], ref dstpLogic[i], ref dstpDelay[i]);//36-38
                    CardFunction.m_LTDMC.get_backlash(cardNo, axis, ref backlash[i]);//41反向间隙设置
                    // Only these six models read the pulse equivalent and the backlash time; for
                    // the other LTDMC models equiv and backlashTime stay 0.
                    if (m_cardType == "DMC5400" || m_cardType == "DMC5600" || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType== "DMC5801" || m_cardType== "DMC5401")
                    {
                        CardFunction.m_LTDMC.get_equiv(cardNo, axis, ref equiv[i]);
                        // The backlash time is read with a direct call on LTDMC rather than
                        // through CardFunction.m_LTDMC.
                        LTDMC.dmc_get_backlash_unit(cardNo, axis, ref backlashTime[i]);//42反向间隙补偿时间
                    }
                }

                // DMC2410C, DMC5480 and DMC1C80 each have their own CardFunction object and read
                // only pulse, counter, EZ, home, hardware limit, soft limit, ALM and EMG settings.
                // Their I/O map, INP, DSTP, backlash and equivalent arrays stay 0, and the second
                // pass writes those zeros as text.
                if (m_cardType == "DMC2410C")//2410C系列
                {

                    CardFunction.m_2410C.get_pulse_outmode(cardNo, axis, ref pulseoutMode[i]);//1
                    CardFunction.m_2410C.get_counter_inmode(cardNo, axis, ref counterMode[i]);//2
                    CardFunction.m_2410C.get_ez_mode(cardNo, axis, ref ezMode[i], ref axis_state, ref FilterTime);//3
                    CardFunction.m_2410C.get_home_pin_logic(cardNo, axis, ref homeMode[i], ref FilterTime);//4
                    CardFunction.m_2410C.get_homemode(cardNo, axis, ref existAxis, ref homeVel[i], ref homeInmode[i], ref homeMode1);//5
                    CardFunction.m_2410C.get_el_mode(cardNo, axis, ref elMode[i], ref elLogic[i], ref elStopMode[i]);//7,8,9，获取硬件限位
                    CardFunction.m_2410C.get_softlimit(cardNo, axis, ref slEnable[i], ref DMC3400_AxisCounts, ref slAction[i], ref slNegative[i], ref slPositive[i]);//13-16
                    CardFunction.m_2410C.get_alm_mode(cardNo, axis, ref almEnable[i], ref almLogic[i], ref almMode[i]);//18-20
                    CardFunction.m_2410C.get_emg_mode(cardNo, axis, ref emgEnable[i], ref emgLogic[i]);//24-25
                }
                if (m_cardType == "DMC5480")//5480系列
                {

                    CardFunction.m_5480.get_pulse_outmode(cardNo, axis, ref pulseoutMode[i]);//1
                    CardFunction.m_5480.get_counter_inmode(cardNo, axis, ref counterMode[i]);//2
                    CardFunction.m_5480.get_ez_mode(cardNo, axis, ref ezMode[i], ref axis_state, ref FilterTime);//3
                    CardFunction.m_5480.get_home_pin_logic(cardNo, axis, ref homeMode[i], ref FilterTime);//4
                    CardFunction.m_5480.get_homemode(cardNo, axis, ref existAxis, ref homeVel[i], ref homeInmode[i], ref homeMode1);//5
                    CardFunction.m_5480.get_el_mode(cardNo, axis, ref elMode[i], ref elLogic[i], ref elStopMode[i]);//7,8,9，获取硬件限位
                    CardFunction.m_5480.get_softlimit(cardNo, axis, ref slEnable[i], ref DMC3400_AxisCounts, ref slAction[i], ref slNegative[i], ref slPositive[i]);//13-16
                    CardFunction.m_5480.get_alm_mode(cardNo, axis, ref almEnable[i], ref almLogic[i], ref almMode[i]);//18-20
                    CardFunction.m_5480.get_emg_mode(cardNo, axis, ref emgEnable[i], ref emgLogic[i]);//24-25
                }
                if (m_cardType == "DMC1C80")//DMC1C80系列
                {

                    CardFunction.m_1C80.get_pulse_outmode(cardNo, axis, ref pulseoutMode[i]);//1
                    CardFunction.m_1C80.get_counter_inmode(cardNo, axis, ref counterMode[i]);//2
                    CardFunction.m_1C80.get_ez_mode(cardNo, axis, ref ezMode[i], ref axis_state, ref FilterTime);//3
                    CardFunction.m_1C80.get_home_pin_logic(cardNo, axis, ref homeMode[i], ref FilterTime);//4
                    CardFunction.m_1C80.get_homemode(cardNo, axis, ref existAxis, ref homeVel[i], ref homeInmode[i], ref homeMode1);//5
                    CardFunction.m_1C80.get_el_mode(cardNo, axis, ref elMode[i], ref elLogic[i], ref elStopMode[i]);//7,8,9，获取硬件限位
                    CardFunction.m_1C80.get_softlimit(cardNo, axis, ref slEnable[i], ref DMC3400_AxisCounts, ref slAction[i], ref slNegative[i], ref slPositive[i]);//13-16
                    CardFunction.m_1C80.get_alm_mode(cardNo, axis, ref almEnable[i], ref almLogic[i], ref almMode[i]);//18-20
                    CardFunction.m_1C80.get_emg_mode(cardNo, axis, ref emgEnable[i], ref emgLogic[i]);//24-25
                }
            }
            // Second pass: table axes are numbered 1..n, so the row with 轴数 i reads slot i-1. Each
            // 配置类型 "1" row is matched on its untranslated 配置名称 and 配置项, and its 配置值 is overwritten
            // with the display text for the card value.
            for (int i = 1; i <= m_totalAxisNum; i++)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string configType = row["配置类型"].ToString();
                    string configName = row["配置名称"].ToString();

                    string configItem = row["配置项"].ToString();
                    string configLevel = row["级别"].ToString();
                    string configValue = row["配置值"].ToString();
                    string configControl = row["控件类型"].ToString();
                    string axixNumber = row["轴数"].ToString();//0~65535
                    // Every row's 轴数 is parsed, including the 配置类型 "0" row, so non-integer text
                    // throws FormatException; rows already written before the throw keep their new
                    // values.
                    int axisCount = int.Parse(axixNumber);
                    if (configType == "1" && configName == "脉冲信号设置" && configItem == "脉冲类型" && axisCount == i)
                    {
                        // Preset before the switch so a pulse mode outside 0..5 is written as type
                        // 0: mode 7 becomes "类型0(脉冲+方向)".
                        configValue = "类型0(脉冲+方向)";
                        switch (pulseoutMode[i - 1])
                        {
                            case 0:
                                configValue = "类型0(脉冲+方向)";
                                break;
                            case 1:
                                configValue = "类型1(脉冲+方向)";
                                break;
                            case 2:
                                configValue = "类型2(脉冲+方向)";
                                break;
                            case 3:
                                configValue = "类型3(脉冲+方向)";
                                break;
                            case 4:
                                configValue = "类型4(双脉冲)";
                                break;
                            case 5:
                                configValue = "类型5(双脉冲)";
                                break;
                        }
                        row["配置值"] = configValue;
                    }
                    // No preset here: a counter mode outside 0..3 leaves configValue holding the
                    // row's current text, which is written back unchanged. The same holds for
                    // every later switch without a preset.
                    if (configType == "1" && configName == "编码器设置" && configItem == "脉冲输入模式" && axisCount == i)
                    {
                        switch (counterMode[i - 1])
                        {
                            case 0:
                                configValue = "非AB相(脉冲/方向)";
                                break;
                            case 1:
                                configValue = "AB相1倍计数(1*A/B)";
                                break;
                            case 2:
                                configValue = "AB相2倍计数(2*A/B)";
                                break;
                            case 3:
                                configValue = "AB相4倍计数(4*A/B)";
                                break;
                        }
                        row["配置值"] = configValue;
                    }
                    // EZ level 0 becomes "低电平" and 1 "高电平"; 2 and 3 fall through and keep the
                    // row's previous text.
                    if (configType == "1" && configName == "编码器设置" && configItem == "EZ有效电平选择" && axisCount == i)
                    {
                        switch (ezMode[i - 1])
                        {
                            case 0:
                                configValue = "低电平";
                                break;
                            case 1:
                                configValue = "高电平";
                                break;
                            case 2:
                                break;
                            case 3:
                                break;
                        }

                        row["配置值"] = configValue;
                    }


                    // homeMode comes from get_home_pin_logic; the ORG有效电平选择 row further down is
                    // filled from the same slot, so both rows show the same level.
                    if (configType == "1" && configName == "回零运动设置" && configItem == "原点有效电平" && axisCount == i)
                    {
                        switch (homeMode[i - 1])
                        {
                            case 0:
                                configValue = "低电平";
                                break;
                            case 1:
                                configValue = "高电平";
                                break;
                            case 2:
                                break;
                            case 3:
                                break;
                        }

                        row["配置值"] = configValue;
                    }
                    if (configType == "1" && configName == "回零运动设置" && configItem == "回零速度设置" && axisCount == i)
                    {
                        // homeVel is a double cast to int, which drops the fraction: 0.7 → 0 →
                        // "低速回零", 1.0 → "高速回零", and 20.0 matches no case and keeps the row's text.
                        switch ((int)homeVel[i - 1])
                        {
                            case 0:
                                configValue = "低速回零";
                                break;
                            case 1:
                                configValue = "高速回零";
                                break;
                            case 2:
                                break;
                            case 3:
                                break;
                        }

                        row["配置值"] = configValue;
                    }

                    // The text depends on the model as well as the mode number, because some
                    // numbers carry different texts: 6 is "原点锁存" on DMC3C00, DMC5600, DMC5400,
                    // DMC5800 and DMC5C00 but "反找EZ" on the other LTDMC models.
                    if (configType == "1" && configName == "回零运动设置" && configItem == "回原点方式" && axisCount == i)
                    {
                        //绝大多数具有15种
                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {
                            switch (homeInmode[i - 1])
                            {
                                case 0:
                                    configValue = "一次回零";
                                    break;
                                case 1:
                                    configValue = "一次回零加反找";
                                    break;
                                case 2:
                                    configValue = "二次回零";
                                    break;
                                case 3:
                                    configValue = "一次回零再记一个EZ脉冲";
                                    break;
                                case 4:
                                    configValue = "记一个EZ回零";
                                    break;
                                case 5:
                                    // Mode 5 has text only for the five-model list; on the other
                                    // LTDMC models the row keeps its previous text.
                                    if (m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00")
                                    {
                                        configValue = "一次回零再反找EZ脉冲";
                                    }
                                    break;
                                case 6:
                                    if (m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00")
                                    {
                                        configValue = "原点锁存";
                                    }
                                    else
                                    {
                                        configValue = "反找EZ";
                                    }
                                    break;
                                case 7:
                                    if (m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00")
                                    {
                                        configValue = "原点锁存+同向EZ锁存";
                                    }
                                    else
                                    {
                                        configValue = "原点捕获回零";
                                    }
                                    break;
                                case 8:
                                    configValue = "单独EZ回零(带锁存)";
                                    break;
                                case 9:
                                    configValue = "原点锁存+反向EZ锁存";
                                    break;
                                case 10:
                                    configValue = "一次回零(带锁存)";
                                    break;
                                case 11:
                                    configValue = "一次回零加回找(带锁存)";
                                    break;
                                case 12:
                                    configValue = "一次回零加回找+同向找EZ(带锁存)";
                                    break;
                                case 13:
                                    configValue = "一次回零加回找+反找EZ(带锁存)";
                                    break;
                                case 14:
                                    configValue = "单独记一个EZ回零(带锁存)";
                                    break;
                            }
                        }
                        // DMC2410C numbers its modes differently: 1 is "Home+EZ回零", 2 is "一次回零加反找"
                        // and 5 is "原点捕获回零".
                        if (m_cardType == "DMC2410C")
                        {
                            switch (homeInmode[i - 1])
                            {
                                case 0:
                                    configValue = "一次回零";
                                    break;
                                case 1:
                                    configValue = "Home+EZ回零";
                                    break;
                                case 2:
                                    configValue = "一次回零加反找";
                                    break;
                                case 3:
                                    configValue = "二次回零";
                                    break;
                                case 4:
                                    configValue = "EZ单独回零";
                                    break;
                                case 5:
                                    configValue = "原点捕获回零";
                                    break;
                            }
                        }
                        // DMC5480 shares the LTDMC texts for 0..4, and 5 or higher leaves the row
                        // as is. DMC1C80 has no branch in this method, so its 回原点方式 row keeps its
                        // previous text.
                        if (m_cardType == "DMC5480")
                        {
                            switch (homeInmode[i - 1])
                            {
                                case 5:
                                    break;
                                case 0:
                                    configValue = "一次回零";
                                    break;
                                case 1:
                                    configValue = "一次回零加反找";
                                    break;
                                case 2:
                                    configValue = "二次回零";
                                    break;
                                case 3:
                                    configValue = "一次回零再记一个EZ脉冲";
                                    break;
                                case 4:
                                    configValue = "记一个EZ回零";
                                    break;
                            }
                        }
                        row["配置值"] = configValue;
                    }

                    // The ten listed LTDMC models get a four-way positive/negative enable text,
                    // and DMC3410 and DMC5410 get plain "0" or "1". DMC2410C, DMC5480 and DMC1C80
                    // have no branch, so their row keeps its previous text.
                    if (configType == "1" && configName == "硬件限位" && configItem == "硬件限位使能" && axisCount == i)
                    {
                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {
                            switch (elMode[i - 1])
                            {
                                case 0:
                                    configValue = "0-正禁止,负禁止";
                                    break;
                                case 1:
                                    configValue = "1-正允许,负允许";
                                    break;
                                case 2:
                                    configValue = "2-正禁止,负允许";
                                    break;
                                case 3:
                                    configValue = "3-正允许,负禁止";
                                    break;
                            }
                        }
                        if (m_cardType == "DMC3410" || m_cardType == "DMC5410")
                        {
                            switch (elMode[i - 1])
                            {
                                case 0:
                                    configValue = "0";
                                    break;
                                case 1:
                                    configValue = "1";
                                    break;
                                case 2:
                                    
                                    break;
                                case 3:
                                    
                                    break;
                            }
                        }
                        row["配置值"] = configValue;
                    }
                    // The level text follows the same split: four combined positive/negative
                    // choices for the ten-model list, and plain 低电平/高电平 for DMC2410C, DMC3410,
                    // DMC5410 and DMC5480. DMC1C80 leaves the row unchanged.
                    if (configType == "1" && configName == "硬件限位" && configItem == "硬限位有效电平" && axisCount == i)
                    {

                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {
                            switch (elLogic[i - 1])
                            {
                                case 0:
                                    configValue = "0-正低有效,负低有效";
                                    break;
                                case 1:
                                    configValue = "1-正高有效,负高有效";
                                    break;
                                case 2:
                                    configValue = "2-正低有效,负高有效";
                                    break;
                                case 3:
                                    configValue = "3-正高有效,负低有效";
                                    break;
                            }
                        }
                        if (m_cardType == "DMC2410C" || m_cardType == "DMC3410" || m_cardType == "DMC5410")
                        {
                            switch (elLogic[i - 1])
                            {
                                case 0:
                                    configValue = "低电平";
                                    break;
                                case 1:
                                    configValue = "高电平";
                                    break;
                                case 2:

                                    break;
                                case 3:

                                    break;
                            }
                        }
                        if (m_cardType == "DMC5480")
                        {
                            switch (elLogic[i - 1])
                            {
                                case 0:
                                    configValue = "低电平";
                                    break;
                                case 1:
                                    configValue = "高电平";
                                    break;
                                case 2:

                                    break;
                                case 3:

                                    break;
                            }
                        }
                        row["配置值"] = configValue;
                    }
                    // Stop mode text: four combined choices for the ten-model list, and 立即停止/减速停止
                    // for DMC2410C, DMC3410, DMC5410 and DMC5480. DMC1C80 leaves the row
                    // unchanged.
                    if (configType == "1" && configName == "硬件限位" && configItem == "硬件限位制动" && axisCount == i)
                    {

                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {
                            switch (elStopMode[i - 1])
                            {
                                case 0:
                                    configValue = "0-正立即停止,负立即停止";
                                    break;
                                case 1:
                                    configValue = "1-正减速停止,负减速停止";
                                    break;
                                case 2:
                                    configValue = "2-正立即停止,负减速停止";
                                    break;
                                case 3:
                                    configValue = "3-正减速停止,负立即停止";
                                    break;
                            }
                        }
                        if (m_cardType == "DMC2410C" || m_cardType == "DMC3410" || m_cardType == "DMC5410")
                        {
                            switch (elStopMode[i - 1])
                            {
                                case 0:
                                    configValue = "立即停止";
                                    break;
                                case 1:
                                    configValue = "减速停止";
                                    break;
                                case 2:

                                    break;
                                case 3:

                                    break;
                            }
                        }
                        if (m_cardType == "DMC5480")
                        {
                            switch (elStopMode[i - 1])
                            {
                                case 0:
                                    configValue = "立即停止";
                                    break;
                                case 1:
                                    configValue = "减速停止";
                                    break;
                                case 2:

                                    break;
                                case 3:

                                    break;
                            }
                        }
                        row["配置值"] = configValue;
                    }

                    // The soft limit enable and the signal enables below are stored as "0" or "1",
                    // the same form writeTable stores for a check box.
                    if (configType == "1" && configName == "软件限位" && configItem == "软限位使能" && axisCount == i)
                    {
                        switch (slEnable[i - 1])
                        {
                            case 0:
                                configValue = "0";
                                break;
                            case 1:
                                configValue = "1";
                                break;
                            case 2:

                                break;
                            case 3:

                                break;
                        }
                        row["配置值"] = configValue;
                    }
                    // slAction 0 becomes "立即停止" and 1 "减速停止"; other values keep the row's text.
                    if (configType == "1" && configName == "软件限位" && configItem == "软限位制动" && axisCount == i)
                    {
                        switch (slAction[i - 1])
                        {
                            case 0:
                                configValue = "立即停止";
                                break;
                            case 1:
                                configValue = "减速停止";
                                break;
                            case 2:

                                break;
                            case 3:

                                break;
                        }
                        row["配置值"] = configValue;
                    }
                    // Pulse limits are written as decimal int text, sign included, for example
                    // -5000 becomes "-5000"; confingSend reads them back with int.Parse.
                    if (configType == "1" && configName == "软件限位" && configItem == "正向限位脉冲" && axisCount == i)
                    {
                        configValue = slPositive[i - 1].ToString();
                        row["配置值"] = configValue;
                    }
                    if (configType == "1" && configName == "软件限位" && configItem == "反向限位脉冲" && axisCount == i)
                    {
                        configValue = slNegative[i - 1].ToString();
                        row["配置值"] = configValue;
                    }
                    // The mapped type codes 0..6 become one of seven names. The same seven-name
                    // table is used for EMG, INP, DSTP, PEL, NEL and ORG below, and confingSend
                    // maps the names back to the same codes.
                    if (configType == "1" && configName == "ALM报警信号" && configItem == "ALM轴映射类型" && axisCount == i)
                    {
                        switch (almioaxistype[i-1])
                        {
                            case 0:
                                configValue = "正限位";
                                break;
                            case 1:
                                configValue = "负限位";
                                break;
                            case 2:
                                configValue = "原点";
                                break;
                            case 3:
                                configValue = "伺服报警";
                                break;
                            case 4:
                                configValue = "伺服准备";
                                break;
                            case 5:
                                configValue = "伺服到位";
                                break;
                            case 6:
                                configValue = "通用输入";
                                break;
                        }
                        row["配置值"] = configValue;
                    }
                    // The mapped number is written as decimal text; confingSend reads it back with
                    // ushort.Parse.
                    if (configType == "1" && configName == "ALM报警信号" && configItem == "ALM轴映射编号" && axisCount == i)
                    {
                        configValue = almioaxisno[i - 1].ToString();
                        row["配置值"] = configValue;
                    }
                    // Filter times use double.ToString in the current culture, and confingSend
                    // parses them with double.Parse in the same culture, so 0.5 round-trips as
                    // "0.5" or "0,5" depending on the locale.
                    if (configType == "1" && configName == "ALM报警信号" && configItem == "ALM滤波时间" && axisCount == i)
                    {
                        configValue = almioFilterTime[i - 1].ToString();
                        row["配置值"] = configValue;
                    }
                    if (configType == "1" && configName == "ALM报警信号" && configItem == "ALM信号使能" && axisCount == i)
                    {
                        switch (almEnable[i - 1])
                        {
                            case 0:
                                configValue = "0";
                                break;
                            case 1:
                                configValue = "1";
                                break;
                            case 2:

                                break;
                            case 3:

                                break;
                        }
                        row["配置值"] = configValue;
                    }

                    if (configType == "1" && configName == "ALM报警信号" && configItem == "ALM有效电平选择" && axisCount == i)
                    {
                        switch (almLogic[i - 1])
                        {
                            case 0:
                                configValue = "低电平";
                                break;
                            case 1:
                                configValue = "高电平";
                                break;
                            case 2:

                                break;
                            case 3:

                                break;
                        }
                        row["配置值"] = configValue;
                    }

                    // EMG values come from I/O map index 3 and from get_emg_mode; for non-LTDMC
                    // models the map type and number are 0, giving "正限位" and "0".
                    if (configType == "1" && configName == "EMG紧急停止信号" && configItem == "EMG轴映射类型" && axisCount == i)
                    {
                        switch (emgioaxistype[i-1])
                        {
                            case 0:
                                configValue = "正限位";
                                break;
                            case 1:
                                configValue = "负限位";
                                break;
                            case 2:
                                configValue = "原点";
                                break;
                            case 3:
                                configValue = "伺服报警";
                                break;
                            case 4:
                                configValue = "伺服准备";
                                break;
                            case 5:
                                configValue = "伺服到位";
                                break;
                            case 6:
                                configValue = "通用输入";
                                break;
                        }
                        row["配置值"] = configValue;
                    }
                    if (configType == "1" && configName == "EMG紧急停止信号" && configItem == "EMG轴映射编号" && axisCount == i)
                    {
                        configValue = emgioaxisno[i - 1].ToString();
                        row["配置值"] = configValue;
                    }
                    if (configType == "1" && configName == "EMG紧急停止信号" && configItem == "EMG滤波时间" && axisCount == i)
                    {
                        configValue = emgioFilterTime[i - 1].ToString();
                        row["配置值"] = configValue;
                    }
                    if (configType == "1" && configName == "EMG紧急停止信号" && configItem == "EMG信号使能" && axisCount == i)
                    {
                        switch (emgEnable[i - 1])
                        {
                            case 0:
                                configValue = "0";
                                break;
                            case 1:
                                configValue = "1";
                                break;
                            case 2:

                                break;
                            case 3:

                                break;
                        }
                        row["配置值"] = configValue;
                    }

                    if (configType == "1" && configName == "EMG紧急停止信号" && configItem == "EMG有效电平选择" && axisCount == i)
                    {
                        switch (emgLogic[i - 1])
                        {
                            case 0:
                                configValue = "低电平";
                                break;
                            case 1:
                                configValue = "高电平";
                                break;
                            case 2:

                                break;
                            case 3:

                                break;
                        }
                        row["配置值"] = configValue;
                    }
                    // INP values come from I/O map index 7 and get_inp_mode, both read only on the
                    // LTDMC branch.
                    if (configType == "1" && configName == "INP伺服到位信号" && configItem == "INP轴映射类型" && axisCount == i)
                    {
                        switch (inpioaxistype[i-1])
                        {
                            case 0:
                                configValue = "正限位";
                                break;
                            case 1:
                                configValue = "负限位";
                                break;
                            case 2:
                                configValue = "原点";
                                break;
                            case 3:
                                configValue = "伺服报警";
                                break;
                            case 4:
                                configValue = "伺服准备";
                                break;
                            case 5:
                                configValue = "伺服到位";
                                break;
                            case 6:
                                configValue = "通用输入";
                                break;
                        }
                        row["配置值"] = configValue;
                    }
                    if (configType == "1" && configName == "INP伺服到位信号" && configItem == "INP轴映射编号" && axisCount == i)
                    {
                        configValue = (inpioaxisno[i - 1]).ToString();
                        row["配置值"] = configValue;
                    }
                    if (configType == "1" && configName == "INP伺服到位信号" && configItem == "INP滤波时间" && axisCount == i)
                    {
                        configValue = inpioFilterTime[i - 1].ToString();
                        row["配置值"] = configValue;
                    }
                    if (configType == "1" && configName == "INP伺服到位信号" && configItem == "INP信号使能" && axisCount == i)
                    {
                        switch (inpEnable[i - 1])
                        {
                            case 0:
                                configValue = "0";
                                break;
                            case 1:
                                configValue = "1";
                                break;
                            case 2:

                                break;
                            case 3:

                                break;
                        }
                        row["配置值"] = configValue;
                    }

                    if (configType == "1" && configName == "INP伺服到位信号" && configItem == "INP有效电平选择" && axisCount == i)
                    {
                        switch (inpLogic[i - 1])
                        {
                            case 0:
                                configValue = "低电平";
                                break;
                            case 1:
                                configValue = "高电平";
                                break;
                            case 2:

                                break;
                            case 3:

                                break;
                        }
                        row["配置值"] = configValue;
                    }
                    // DSTP values come from I/O map index 4 and get_dstp_mode, both read only on
                    // the LTDMC branch.
                    if (configType == "1" && configName == "DSTP减速停止信号" && configItem == "DSTP轴映射类型" && axisCount == i)
                    {
                        switch (dstpioaxistype[i-1])
                        {
                            case 0:
                                configValue = "正限位";
                                break;
                            case 1:
                                configValue = "负限位";
                                break;
                            case 2:
                                configValue = "原点";
                                break;
                            case 3:
                                configValue = "伺服报警";
                                break;
                            case 4:
                                configValue = "伺服准备";
                                break;
                            case 5:
                                configValue = "伺服到位";
                                break;
                            case 6:
                                configValue = "通用输入";
                                break;
                        }
                        row["配置值"] = configValue;
                    }
                    if (configType == "1" && configName == "DSTP减速停止信号" && configItem == "DSTP轴映射编号" && axisCount == i)
                    {
                        configValue = dstpioaxisno[i - 1].ToString();
                        row["配置值"] = configValue;
                    }
                    if (configType == "1" && configName == "DSTP减速停止信号" && configItem == "DSTP滤波时间" && axisCount == i)
                    {
                        configValue = dstpioFilterTime[i - 1].ToString();
                        row["配置值"] = configValue;
                    }
                    if (configType == "1" && configName == "DSTP减速停止信号" && configItem == "DSTP信号使能" && axisCount == i)
                    {
                        switch (dstpEnable[i - 1])
                        {
                            case 0:
                                configValue = "0";
                                break;
                            case 1:
                                configValue = "1";
                                break;
                            case 2:

                                break;
                            case 3:

                                break;
                        }
                        row["配置值"] = configValue;
                    }

                    if (configType == "1" && configName == "DSTP减速停止信号" && configItem == "DSTP有效电平选择" && axisCount == i)
                    {
                        switch (dstpLogic[i - 1])
                        {
                            case 0:
                                configValue = "低电平";
                                break;
                            case 1:
                                configValue = "高电平";
                                break;
                            case 2:

                                break;
                            case 3:

                                break;
                        }
                        row["配置值"] = configValue;
                    }
                    // dstpDelay is the uint read by get_dstp_mode, written as decimal text;
                    // confingSend reads it back with uint.Parse.
                    if (configType == "1" && configName == "DSTP减速停止信号" && configItem == "DSTP减速时间" && axisCount == i)
                    {
                        configValue = dstpDelay[i - 1].ToString();
                        row["配置值"] = configValue;
                    }

                    // PEL values come from I/O map index 0; the mapped number lives in elioaxisno.
                    if (configType == "1" && configName == "正限位PEL信号" && configItem == "PEL轴映射类型" && axisCount == i)
                    {
                        switch (pelioaxistype[i-1])
                        {
                            case 0:
                                configValue = "正限位";
                                break;
                            case 1:
                                configValue = "负限位";
                                break;
                            case 2:
                                configValue = "原点";
                                break;
                            case 3:
                                configValue = "伺服报警";
                                break;
                            case 4:
                                configValue = "伺服准备";
                                break;
                            case 5:
                                configValue = "伺服到位";
                                break;
                            case 6:
                                configValue = "通用输入";
                                break;
                        }
                        row["配置值"] = configValue;
                    }
                    if (configType == "1" && configName == "正限位PEL信号" && configItem == "PEL轴映射编号" && axisCount == i)
                    {
                        configValue = elioaxisno[i - 1].ToString();
                        row["配置值"] = configValue;
                    }
                    if (configType == "1" && configName == "正限位PEL信号" && configItem == "PEL滤波时间" && axisCount == i)
                    {
                        configValue = peliofilterTime[i - 1].ToString();
                        row["配置值"] = configValue;
                    }

                    // NEL values come from I/O map index 1.
                    if (configType == "1" && configName == "负限位NEL信号" && configItem == "NEL轴映射类型" && axisCount == i)
                    {
                        switch (nelioaxistype[i-1])
                        {
                            case 0:
                                configValue = "正限位";
                                break;
                            case 1:
                                configValue = "负限位";
                                break;
                            case 2:
                                configValue = "原点";
                                break;
                            case 3:
                                configValue = "伺服报警";
                                break;
                            case 4:
                                configValue = "伺服准备";
                                break;
                            case 5:
                                configValue = "伺服到位";
                                break;
                            case 6:
                                configValue = "通用输入";
                                break;
                        }
                        row["配置值"] = configValue;
                    }
                    if (configType == "1" && configName == "负限位NEL信号" && configItem == "NEL轴映射编号" && axisCount == i)
                    {
                        configValue = nelioaxisno[i - 1].ToString();
                        row["配置值"] = configValue;
                    }
                    if (configType == "1" && configName == "负限位NEL信号" && configItem == "NEL滤波时间" && axisCount == i)
                    {
                        configValue = nelioFilterTime[i - 1].ToString();
                        row["配置值"] = configValue;
                    }

                    // ORG values come from I/O map index 2.
                    if (configType == "1" && configName == "ORG原点信号" && configItem == "ORG轴映射类型" && axisCount == i)
                    {
                        switch (orgioaxistype[i-1])
                        {
                            case 0:
                                configValue = "正限位";
                                break;
                            case 1:
                                configValue = "负限位";
                                break;
                            case 2:
                                configValue = "原点";
                                break;
                            case 3:
                                configValue = "伺服报警";
                                break;
                            case 4:
                                configValue = "伺服准备";
                                break;
                            case 5:
                                configValue = "伺服到位";
                                break;
                            case 6:
                                configValue = "通用输入";
                                break;
                        }
                        row["配置值"] = configValue;
                    }
                    if (configType == "1" && configName == "ORG原点信号" && configItem == "ORG轴映射编号" && axisCount == i)
                    {
                        configValue = orgioaxisno[i - 1].ToString();
                        row["配置值"] = configValue;
                    }
                    if (configType == "1" && configName == "ORG原点信号" && configItem == "ORG滤波时间" && axisCount == i)
                    {
                        configValue = orgioFilterTime[i - 1].ToString();
                        row["配置值"] = configValue;
                    }

                    // Reads homeMode, the same slot as the 原点有效电平 row above.
                    if (configType == "1" && configName == "ORG原点信号" && configItem == "ORG有效电平选择" && axisCount == i)
                    {
                        switch (homeMode[i - 1])
                        {
                            case 0:
                                configValue = "低电平";
                                break;
                            case 1:
                                configValue = "高电平";
                                break;
                            case 2:

                                break;
                            case 3:

                                break;
                        }
                        row["配置值"] = configValue;
                    }
                    // 反向间隙设置 shows the backlash count. For the subset tested below, 反向间隙时间
                    // shows the backlash time read by dmc_get_backlash_unit.
                    if (configType == "1" && configName == "反向间隙设置" && axisCount == i)
                    {
                        if (configItem == "反向间隙设置")
                            configValue = backlash[i - 1].ToString();
                        // For models outside this list a 反向间隙时间 row keeps the configValue read
                        // from the row, so its text is written back unchanged.
                        if (configItem == "反向间隙时间" && (m_cardType == "DMC5400" || m_cardType == "DMC5600" || m_cardType == "DMC5800" || m_cardType == "DMC5C00"|| m_cardType== "DMC5801"|| m_cardType== "DMC5401"))
                        {
                            configValue = backlashTime[i - 1].ToString();
                        }
                        row["配置值"] = configValue;
                    }
                    // Written for every model; outside the six models that read it, equiv stays 0
                    // and the row becomes "0".
                    if (configType == "1" && configName == "脉冲当量设置" && configItem == "脉冲当量" && axisCount == i)
                    {
                        configValue = equiv[i - 1].ToString();
                        row["配置值"] = configValue;
                    }
                }
            }

        }
       
        /// <summary>
        /// 配置发送
        /// </summary>
        public void confingSend()
        {
            // Same -1 guard as configLoad. This method only reads m_table and never writes it.
            if (m_cardNo == -1)
                return;
            ushort cardNo = (ushort)m_cardNo;
            // Arrays start at 0, and table text that matches none of the listed options leaves its
            // slot at 0, so unrecognized text is sent to the card as 0.
            ushort[] pulseoutMode = new ushort[m_totalAxisNum];//0-8
            ushort[] counterMode = new ushort[m_totalAxisNum];//0-3
            ushort[] ezMode = new ushort[m_totalAxisNum];//0-1
            ushort[] homeMode = new ushort[m_totalAxisNum];//0-1
            ushort[] homeInmode = new ushort[m_totalAxisNum];//回零模式,0-15
            double[] homeVel = new double[m_totalAxisNum];//0-1   
            ushort[] elMode = new ushort[m_totalAxisNum];//0-3
            ushort[] elLogic = new ushort[m_totalAxisNum];//0-3
            ushort[] elStopMode = new ushort[m_totalAxisNum];//0-1
            ushort[] slEnable = new ushort[m_totalAxisNum];//0-1
            ushort[] slAction = new ushort[m_totalAxisNum];//0-1
            int[] slPositive = new int[m_totalAxisNum];//0-1
            int[] slNegative = new int[m_totalAxisNum];//0-1
            ushort[] almLogic = new ushort[m_totalAxisNum];
            ushort[] almEnable = new ushort[m_totalAxisNum];
            ushort[] emgEnable = new ushort[m_totalAxisNum];
            ushort[] emgLogic = new ushort[m_totalAxisNum];
            ushort[] inpEnable = new ushort[m_totalAxisNum];
            ushort[] inpLogic = new ushort[m_totalAxisNum];
            ushort[] dstpEnable = new ushort[m_totalAxisNum];
            ushort[] dstpLogic = new ushort[m_totalAxisNum];
            uint[] dstpDelay = new uint[m_totalAxisNum];
            int[] backlash = new int[m_totalAxisNum];//0~2147483647
            double[] backlashTime = new double[m_totalAxisNum];
            double[] equiv = new double[m_totalAxisNum];
            ushort[] elioaxisno = new ushort[m_totalAxisNum];
            ushort[] nelioaxisno = new ushort[m_totalAxisNum];
            ushort[] orgioaxisno = new ushort[m_totalAxisNum];
            ushort[] almioaxisno = new ushort[m_totalAxisNum];
            ushort[] emgioaxisno = new ushort[m_totalAxisNum];
            ushort[] inpioaxisno = new ushort[m_totalAxisNum];
            ushort[] dstpioaxisno = new ushort[m_totalAxisNum];

            ushort[] pelioaxistype = new ushort[m_totalAxisNum];
            ushort[] nelioaxistype = new ushort[m_totalAxisNum];
            ushort[] orgioaxistype = new ushort[m_totalAxisNum];
            ushort[] almioaxistype = new ushort[m_totalAxisNum];
            ushort[] emgioaxistype = new ushort[m_totalAxisNum];
            ushort[] inpioaxistype = new ushort[m_totalAxisNum];
            ushort[] dstpioaxistype = new ushort[m_totalAxisNum];

            double[] peliofilterTime = new double[m_totalAxisNum];
            double[] nelioFilterTime = new double[m_totalAxisNum];
            double[] orgioFilterTime = new double[m_totalAxisNum];
            double[] almioFilterTime = new double[m_totalAxisNum];
            double[] emgioFilterTime = new double[m_totalAxisNum];
            double[] inpioFilterTime = new double[m_totalAxisNum];
            double[] dstpioFilterTime = new double[m_totalAxisNum];
            // homeMode1 and homeMode2 are not assigned anywhere in this method, so the first and
            // last homemode arguments on the DMC2410C, DMC5480 and DMC1C80 paths are 0. The LTDMC
            // path passes homeMode1 (0) and a literal 1.
            ushort homeMode2 = 0;
            ushort homeMode1 = 0;
            string pulseoutMode2 = "";

            // The first pass turns the table into arrays using the untranslated 配置名称 and 配置项 keys.
            // All parsing ends before any card call, so a value that makes int.Parse,
            // ushort.Parse, uint.Parse or double.Parse throw ends the method with nothing sent to
            // the card.
            for (int i = 1; i <= m_totalAxisNum; i++)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string configType = row["配置类型"].ToString();
                    string configName = row["配置名称"].ToString();

                    string configItem = row["配置项"].ToString();
                    string configLevel = row["级别"].ToString();
                    string configValue = row["配置值"].ToString();
                    string configControl = row["控件类型"].ToString();
                    string axixNumber = row["轴数"].ToString();//0~65535
                    int axisCount = int.Parse(axixNumber);
                    if (configType == "1" && configName == "脉冲信号设置" && configItem == "脉冲类型" && axisCount == i)
                    {
                        // Reset to 0, then each known text may replace it; the texts are all
                        // different, so at most one of them matches.
                        pulseoutMode[i - 1] = 0;
                        pulseoutMode2 = "类型0(脉冲+方向)";
                        if (configValue == pulseoutMode2)
                        {
                            pulseoutMode[i - 1] = 0;
                        }
                       
                        pulseoutMode2 = "类型1(脉冲+方向)";
                        if (configValue == pulseoutMode2)
                        {
                            pulseoutMode[i - 1] = 1;
                        }
                        pulseoutMode2 = "类型2(脉冲+方向)";
                        if (configValue == pulseoutMode2)
                        {
                            pulseoutMode[i - 1] = 2;
                        }
                        pulseoutMode2 = "类型3(脉冲+方向)";
                        if (configValue == pulseoutMode2)
                        {
                            pulseoutMode[i - 1] = 3;
                        }
                        pulseoutMode2 = "类型4(双脉冲)";
                        if (configValue == pulseoutMode2)
                        {
                            pulseoutMode[i - 1] = 4;
                        }
                        pulseoutMode2 = "类型5(双脉冲)";
                        if (configValue == pulseoutMode2)
                        {
                            pulseoutMode[i - 1] = 5;
                        }
                    }
                    // "非AB相(脉冲/方向)" and any unknown text give 0; the AB texts give 1, 2 and 3, the
                    // inverse of configLoad's switch.
                    if (configType == "1" && configName == "编码器设置" && configItem == "脉冲输入模式" && axisCount == i)
                    {
                        counterMode[i - 1] = 0;
                        if (configValue == "非AB相(脉冲/方向)")
                        {
                            counterMode[i - 1] = 0;
                        }
                        if (configValue == "AB相1倍计数(1*A/B)")
                        {
                            counterMode[i - 1] = 1;
                        }
                        if (configValue == "AB相2倍计数(2*A/B)")
                        {
                            counterMode[i - 1] = 2;
                        }
                        if (configValue == "AB相4倍计数(4*A/B)")
                        {
                            counterMode[i - 1] = 3;
                        }
                    }
                    // Only the two level texts are recognized; any other text leaves 0, the value
                    // configLoad shows as "低电平".
                    if (configType == "1" && configName == "编码器设置" && configItem == "EZ有效电平选择" && axisCount == i)
                    {
                        if (configValue == "低电平")
                        {
                            ezMode[i - 1] = 0;
                        }
                        if (configValue == "高电平")
                        {
                            ezMode[i - 1] = 1;
                        }
                    }


                    if (configType == "1" && configName == "回零运动设置" && configItem == "原点有效电平" && axisCount == i)
                    {
                        if (configValue == "低电平")
                        {
                            homeMode[i - 1] = 0;
                        }
                        if (configValue == "高电平")
                        {
                            homeMode[i - 1] = 1;
                        }
                    }
                    // Inverse of the int cast in configLoad: "低速回零" → 0.0, "高速回零" → 1.0, and other
                    // text → 0.0.
                    if (configType == "1" && configName == "回零运动设置" && configItem == "回零速度设置" && axisCount == i)
                    {
                        if (configValue == "低速回零")
                        {
                            homeVel[i - 1] = 0.0;
                        }
                        if (configValue == "高速回零")
                        {
                            homeVel[i - 1] = 1;
                        }
                    }

                    // Mode text is mapped per model through overlapping lists: all twelve LTDMC
                    // models take modes 0 and 1 here, and narrower lists below add the rest.
                    if (configType == "1" && configName == "回零运动设置" && configItem == "回原点方式" && axisCount == i)
                    {
                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {

                            if (configValue == "一次回零")
                            {
                                homeInmode[i - 1] = 0;
                            }
                            if (configValue == "一次回零加反找")
                            {
                                homeInmode[i - 1] = 1;
                            }
                        }
                        // DMC3400, DMC3600, DMC3800, DMC3410 and DMC5410 add modes 2..4.
                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3410" || m_cardType == "DMC5410")
                        {

                            if (configValue == "二次回零")
                            {
                                homeInmode[i - 1] = 2;
                            }
                            if (configValue == "一次回零再记一个EZ脉冲")
                            {
                                homeInmode[i - 1] = 3;
                            }
                            if (configValue == "记一个EZ回零")
                            {
                                homeInmode[i - 1] = 4;
                            }
                        }
                        // DMC3C00, DMC5801, DMC5401, DMC5800, DMC5C00, DMC5400 and DMC5600 add
                        // modes 2..9.
                        if (m_cardType == "DMC3C00" || m_cardType == "DMC5801" || m_cardType == "DMC5401" || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC5400" || m_cardType == "DMC5600")
                        {
                            if (configValue == "二次回零")
                            {
                                homeInmode[i - 1] = 2;
                            }
                            if (configValue == "一次回零再记一个EZ脉冲")
                            {
                                homeInmode[i - 1] = 3;
                            }
                            if (configValue == "记一个EZ回零")
                            {
                                homeInmode[i - 1] = 4;
                            }
                            if (configValue == "一次回零再反找EZ脉冲")
                            {
                                homeInmode[i - 1] = 5;
                            }
                            if (configValue == "原点锁存")
                            {
                                homeInmode[i - 1] = 6;
                            }
                            if (configValue == "原点锁存+同向EZ锁存")
                            {
                                homeInmode[i - 1] = 7;
                            }
                            if (configValue == "单独EZ回零(带锁存)")
                            {
                                homeInmode[i - 1] = 8;
                            }
                            if (configValue == "原点锁存+反向EZ锁存")
                            {
                                homeInmode[i - 1] = 9;
                            }

                        }
                        // Only DMC3400, DMC3600 and DMC3800 map modes 6, 7 and 10..14; on any
                        // other model these texts match nothing and send 0.
                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800")
                        {
                            if (configValue == "反找EZ")
                            {
                                homeInmode[i - 1] = 6;
                            }
                            if (configValue == "原点捕获回零")
                            {
                                homeInmode[i - 1] = 7;
                            }
                            if (configValue == "一次回零(带锁存)")
                            {
                                homeInmode[i - 1] = 10;
                            }
                            if (configValue == "一次回零加回找(带锁存)")
                            {
                                homeInmode[i - 1] = 11;
                            }
                            if (configValue == "一次回零加回找+同向找EZ(带锁存)")
                            {
                                homeInmode[i - 1] = 12;
                            }
                            if (configValue == "一次回零加回找+反找EZ(带锁存)")
                            {
                                homeInmode[i - 1] = 13;
                            }
                            if (configValue == "单独记一个EZ回零(带锁存)")
                            {
                                homeInmode[i - 1] = 14;
                            }

                        }
                        // DMC2410C uses its own numbers, the inverse of configLoad's DMC2410C
                        // switch: "Home+EZ回零" → 1, "一次回零加反找" → 2 and "原点捕获回零" → 5.
                        if (m_cardType == "DMC2410C")
                        {
                            if (configValue == "一次回零")
                            {
                                homeInmode[i - 1] = 0;
                            }
                            if (configValue == "Home+EZ回零")
                            {
                                homeInmode[i - 1] = 1;
                            }
                            if (configValue == "一次回零加反找")
                            {
                                homeInmode[i - 1] = 2;
                            }
                            if (configValue == "二次回零")
                            {
                                homeInmode[i - 1] = 3;
                            }
                            if (configValue == "EZ单独回零")
                            {
                                homeInmode[i - 1] = 4;
                            }
                            if (configValue == "原点捕获回零")
                            {
                                homeInmode[i - 1] = 5;
                            }

                        }
                        if (m_cardType == "DMC5480")
                        {
                            if (configValue == "一次回零")
                            {
                                homeInmode[i - 1] = 0;
                            }
                            if (configValue == "一次回零加反找")
                            {
                                homeInmode[i - 1] = 1;
                            }
                            if (configValue == "二次回零")
                            {
                                homeInmode[i - 1] = 2;
                            }
                            if (configValue == "一次回零再记一个EZ脉冲")
                            {
                                homeInmode[i - 1] = 3;
                            }
                            if (configValue == "记一个EZ回零")
                            {
                                homeInmode[i - 1] = 4;
                            }
                        }
                        // DMC1C80 takes three texts with numbers of its own: "一次回零" → 0, "二次回零" →
                        // 1 and "一次回零加反找" → 2.
                        if (m_cardType == "DMC1C80")
                        {
                            if (configValue == "一次回零")
                            {
                                homeInmode[i - 1] = 0;
                            }
                            if (configValue == "二次回零")
                            {
                                homeInmode[i - 1] = 1;
                            }
                            if (configValue == "一次回零加反找")
                            {
                                homeInmode[i - 1] = 2;
                            }
                           
                        }
                    }

                    // Four-way texts for the ten-model list; DMC3410, DMC5410, DMC1C80 and
                    // DMC2410C take "0" or "1". DMC5480 has no branch, so it sends 0.
                    if (configType == "1" && configName == "硬件限位" && configItem == "硬件限位使能" && axisCount == i)
                    {
                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {
                            if (configValue == "0-正禁止,负禁止")
                            {
                                elMode[i - 1] = 0;
                            }
                            if (configValue == "1-正允许,负允许")
                            {
                                elMode[i - 1] = 1;
                            }
                            if (configValue == "2-正禁止,负允许")
                            {
                                elMode[i - 1] = 2;
                            }
                            if (configValue == "3-正允许,负禁止")
                            {
                                elMode[i - 1] = 3;
                            }
                        }
                        if (m_cardType == "DMC3410" || m_cardType == "DMC5410")
                        {
                            if (configValue == "0")
                            {
                                elMode[i - 1] = 0;
                            }
                            if (configValue == "1")
                            {
                                elMode[i - 1] = 1;
                            }
                            
                        }
                        if (m_cardType == "DMC1C80")
                        {
                            if (configValue == "0")
                            {
                                elMode[i - 1] = 0;
                            }
                            if (configValue == "1")
                            {
                                elMode[i - 1] = 1;
                            }



                        }
                        if (m_cardType == "DMC2410C")
                        {
                            if (configValue == "0")
                            {
                                elMode[i - 1] = 0;
                            }
                            if (configValue == "1")
                            {
                                elMode[i - 1] = 1;
                            }



                        }
                    }
                    // Every model family has a branch here: four-way texts for the ten-model list,
                    // and 低电平/高电平 for DMC2410C, DMC3410, DMC5410, DMC1C80 and DMC5480.
                    if (configType == "1" && configName == "硬件限位" && configItem == "硬限位有效电平" && axisCount == i)
                    {

                        if (m_cardType == "DMC3400"||m_cardType== "DMC3600" || m_cardType== "DMC3800" || m_cardType== "DMC3C00" || m_cardType== "DMC5600" || m_cardType== "DMC5400" || m_cardType== "DMC5800" || m_cardType== "DMC5C00"|| m_cardType== "DMC5801"|| m_cardType== "DMC5401")
                        {
                            if (configValue == "0-正低有效,负低有效")
                            {
                                elLogic[i - 1] = 0;
                            }
                            if (configValue == "1-正高有效,负高有效")
                            {
                                elLogic[i - 1] = 1;
                            }
                            if (configValue == "2-正低有效,负高有效")
                            {
                                elLogic[i - 1] = 2;
                            }
                            if (configValue == "3-正高有效,负低有效")
                            {
                                elLogic[i - 1] = 3;
                            }
                        }
                        if (m_cardType == "DMC2410C" || m_cardType == "DMC3410" || m_cardType == "DMC5410")
                        {
                            if (configValue == "低电平")
                            {
                                elLogic[i - 1] = 0;
                            }
                            if (configValue == "高电平")
                            {
                                elLogic[i - 1] = 1;
                            }

                        }
                        if (m_cardType == "DMC1C80")
                        {
                            if (configValue == "低电平")
                            {
                                elLogic[i - 1] = 0;
                            }
                            if (configValue == "高电平")
                            {
                                elLogic[i - 1] = 1;
                            }

                        }
                        if (m_cardType == "DMC5480")
                        {
                            if (configValue == "低电平")
                            {
                                elLogic[i - 1] = 0;
                            }
                            if (configValue == "高电平")
                            {
                                elLogic[i - 1] = 1;
                            }

                        }
                    }
                    // DMC1C80 has no branch for the stop mode, so it sends 0 for every axis.
                    if (configType == "1" && configName == "硬件限位" && configItem == "硬件限位制动" && axisCount == i)
                    {

                        if (m_cardType == "DMC3400"||m_cardType== "DMC3600" || m_cardType== "DMC3800" || m_cardType== "DMC3C00" || m_cardType== "DMC5600" || m_cardType== "DMC5400" || m_cardType== "DMC5800" || m_cardType== "DMC5C00"|| m_cardType== "DMC5801"|| m_cardType== "DMC5401")
                        {
                            if (configValue == "0-正立即停止,负立即停止")
                            {
                                elStopMode[i - 1] = 0;
                            }
                            if (configValue == "1-正减速停止,负减速停止")
                            {
                                elStopMode[i - 1] = 1;
                            }
                            if (configValue == "2-正立即停止,负减速停止")
                            {
                                elStopMode[i - 1] = 2;
                            }
                            if (configValue == "3-正减速停止,负立即停止")
                            {
                                elStopMode[i - 1] = 3;
                            }
                        }
                        if (m_cardType == "DMC2410C" || m_cardType == "DMC3410" || m_cardType == "DMC5410")
                        {
                            if (configValue == "立即停止")
                            {
                                elStopMode[i - 1] = 0;
                            }
                            if (configValue == "减速停止")
                            {
                                elStopMode[i - 1] = 1;
                            }

                        }
                        if (m_cardType == "DMC5480")
                        {
                            if (configValue == "立即停止")
                            {
                                elStopMode[i - 1] = 0;
                            }
                            if (configValue == "减速停止")
                            {
                                elStopMode[i - 1] = 1;
                            }

                        }
                    }

                    // Only "0" and "1" are recognized; a check box stored through writeTable gives
                    // one of these.
                    if (configType == "1" && configName == "软件限位" && configItem == "软限位使能" && axisCount == i)
                    {
                        if (configValue == "0")
                        {
                            slEnable[i - 1] = 0;
                        }
                        if (configValue == "1")
                        {
                            slEnable[i - 1] = 1;
                        }
                    }
                    if (configType == "1" && configName == "软件限位" && configItem == "软限位制动" && axisCount == i)
                    {
                        if (configValue == "立即停止")
                        {
                            slAction[i - 1] = 0;
                        }
                        if (configValue == "减速停止")
                        {
                            slAction[i - 1] = 1;
                        }
                    }
                    // int.Parse accepts a leading sign and surrounding white space: " -5000 "
                    // gives -5000, while "" or "1e5" throws FormatException.
                    if (configType == "1" && configName == "软件限位" && configItem == "正向限位脉冲" && axisCount == i)
                    {
                        slPositive[i - 1] = int.Parse(configValue);
                    }
                    if (configType == "1" && configName == "软件限位" && configItem == "反向限位脉冲" && axisCount == i)
                    {
                        slNegative[i - 1] = int.Parse(configValue);
                    }
                    // Maps the seven names back to codes 0..6; the same block repeats for EMG,
                    // INP, DSTP, PEL, NEL and ORG.
                    if (configType == "1" && configName == "ALM报警信号" && configItem == "ALM轴映射类型" && axisCount == i)
                    {
                        if (configValue == "正限位")
                        {
                            almioaxistype[i - 1] = 0;
                        }
                        if (configValue == "负限位")
                        {
                            almioaxistype[i - 1] = 1;
                        }
                        if (configValue == "原点")
                        {
                            almioaxistype[i - 1] = 2;
                        }
                        if (configValue == "伺服报警")
                        {
                            almioaxistype[i - 1] = 3;
                        }
                        if (configValue == "伺服准备")
                        {
                            almioaxistype[i - 1] = 4;
                        }
                        if (configValue == "伺服到位")
                        {
                            almioaxistype[i - 1] = 5;
                        }
                        if (configValue == "通用输入")
                        {
                            almioaxistype[i - 1] = 6;
                        }
                    }
                    // ushort.Parse throws OverflowException outside 0..65535, for example on "-1"
                    // or "70000".
                    if (configType == "1" && configName == "ALM报警信号" && configItem == "ALM轴映射编号" && axisCount == i)
                    {
                        almioaxisno[i - 1] = ushort.Parse(configValue);
                    }
                    if (configType == "1" && configName == "ALM报警信号" && configItem == "ALM滤波时间" && axisCount == i)
                    {
                        almioFilterTime[i - 1] = double.Parse(configValue);
                    }
                    if (configType == "1" && configName == "ALM报警信号" && configItem == "ALM信号使能" && axisCount == i)
                    {
                        if (configValue == "0")
                        {
                            almEnable[i - 1] = 0;
                        }
                        if (configValue == "1")
                        {
                            almEnable[i - 1] = 1;
                        }
                    }

                    if (configType == "1" && configName == "ALM报警信号" && configItem == "ALM有效电平选择" && axisCount == i)
                    {
                        if (configValue == "低电平")
                        {
                            almLogic[i - 1] = 0;
                        }
                        if (configValue == "高电平")
                        {
                            almLogic[i - 1] = 1;
                        }
                    }

                    if (configType == "1" && configName == "EMG紧急停止信号" && configItem == "EMG轴映射类型" && axisCount == i)
                    {
                        if (configValue == "正限位")
                        {
                            emgioaxistype[i - 1] = 0;
                        }
                        if (configValue == "负限位")
                        {
                            emgioaxistype[i - 1] = 1;
                        }
                        if (configValue == "原点")
                        {
                            emgioaxistype[i - 1] = 2;
                        }
                        if (configValue == "伺服报警")
                        {
                            emgioaxistype[i - 1] = 3;
                        }
                        if (configValue == "伺服准备")
                        {
                            emgioaxistype[i - 1] = 4;
                        }
                        if (configValue == "伺服到位")
                        {
                            emgioaxistype[i - 1] = 5;
                        }
                        if (configValue == "通用输入")
                        {
                            emgioaxistype[i - 1] = 6;
                        }
                    }
                    if (configType == "1" && configName == "EMG紧急停止信号" && configItem == "EMG轴映射编号" && axisCount == i)
                    {
                        emgioaxisno[i - 1] = ushort.Parse(configValue);
                    }
                    if (configType == "1" && configName == "EMG紧急停止信号" && configItem == "EMG滤波时间" && axisCount == i)
                    {
                        emgioFilterTime[i - 1] = double.Parse(configValue);
                    }
                    if (configType == "1" && configName == "EMG紧急停止信号" && configItem == "EMG信号使能" && axisCount == i)
                    {
                        if (configValue == "0")
                        {
                            emgEnable[i - 1] = 0;
                        }
                        if (configValue == "1")
                        {
                            emgEnable[i - 1] = 1;
                        }
                    }

                    if (configType == "1" && configName == "EMG紧急停止信号" && configItem == "EMG有效电平选择" && axisCount == i)
                    {
                        if (configValue == "低电平")
                        {
                            emgLogic[i - 1] = 0;
                        }
                        if (configValue == "高电平")
                        {
                            emgLogic[i - 1] = 1;
                        }
                    }
                    if (configType == "1" && configName == "INP伺服到位信号" && configItem == "INP轴映射类型" && axisCount == i)
                    {
                        if (configValue == "正限位")
                        {
                            inpioaxistype[i - 1] = 0;
                        }
                        if (configValue == "负限位")
                        {
                            inpioaxistype[i - 1] = 1;
                        }
                        if (configValue == "原点")
                        {
                            inpioaxistype[i - 1] = 2;
                        }
                        if (configValue == "伺服报警")
                        {
                            inpioaxistype[i - 1] = 3;
                        }
                        if (configValue == "伺服准备")
                        {
                            inpioaxistype[i - 1] = 4;
                        }
                        if (configValue == "伺服到位")
                        {
                            inpioaxistype[i - 1] = 5;
                        }
                        if (configValue == "通用输入")
                        {
                            inpioaxistype[i - 1] = 6;
                        }
                    }
                    if (configType == "1" && configName == "INP伺服到位信号" && configItem == "INP轴映射编号" && axisCount == i)
                    {
                        inpioaxisno[i - 1] = ushort.Parse(configValue);
                    }
                    if (configType == "1" && configName == "INP伺服到位信号" && configItem == "INP滤波时间" && axisCount == i)
                    {
                        inpioFilterTime[i - 1] = double.Parse(configValue);
                    }
                    if (configType == "1" && configName == "INP伺服到位信号" && configItem == "INP信号使能" && axisCount == i)
                    {
                        if (configValue == "0")
                        {
                            inpEnable[i - 1] = 0;
                        }
                        if (configValue == "1")
                        {
                            inpEnable[i - 1] = 1;
                        }
                    }

                    if (configType == "1" && configName == "INP伺服到位信号" && configItem == "INP有效电平选择" && axisCount == i)
                    {
                        if (configValue == "低电平")
                        {
                            inpLogic[i - 1] = 0;
                        }
                        if (configValue == "高电平")
                        {
                            inpLogic[i - 1] = 1;
                        }
                    }
                    if (configType == "1" && configName == "DSTP减速停止信号" && configItem == "DSTP轴映射类型" && axisCount == i)
                    {
                        if (configValue == "正限位")
                        {
                            dstpioaxistype[i - 1] = 0;
                        }
                        if (configValue == "负限位")
                        {
                            dstpioaxistype[i - 1] = 1;
                        }
                        if (configValue == "原点")
                        {
                            dstpioaxistype[i - 1] = 2;
                        }
                        if (configValue == "伺服报警")
                        {
                            dstpioaxistype[i - 1] = 3;
                        }
                        if (configValue == "伺服准备")
                        {
                            dstpioaxistype[i - 1] = 4;
                        }
                        if (configValue == "伺服到位")
                        {
                            dstpioaxistype[i - 1] = 5;
                        }
                        if (configValue == "通用输入")
                        {
                            dstpioaxistype[i - 1] = 6;
                        }
                    }
                    if (configType == "1" && configName == "DSTP减速停止信号" && configItem == "DSTP轴映射编号" && axisCount == i)
                    {
                        dstpioaxisno[i - 1] = ushort.Parse(configValue);
                    }
                    if (configType == "1" && configName == "DSTP减速停止信号" && configItem == "DSTP滤波时间" && axisCount == i)
                    {
                        dstpioFilterTime[i - 1] = double.Parse(configValue);
                    }
                    if (configType == "1" && configName == "DSTP减速停止信号" && configItem == "DSTP信号使能" && axisCount == i)
                    {
                        if (configValue == "0")
                        {
                            dstpEnable[i - 1] = 0;
                        }
                        if (configValue == "1")
                        {
                            dstpEnable[i - 1] = 1;
                        }
                    }

                    if (configType == "1" && configName == "DSTP减速停止信号" && configItem == "DSTP有效电平选择" && axisCount == i)
                    {
                        if (configValue == "低电平")
                        {
                            dstpLogic[i - 1] = 0;
                        }
                        if (configValue == "高电平")
                        {
                            dstpLogic[i - 1] = 1;
                        }
                    }
                    // uint.Parse throws OverflowException on negative text such as "-10".
                    if (configType == "1" && configName == "DSTP减速停止信号" && configItem == "DSTP减速时间" && axisCount == i)
                    {
                        dstpDelay[i - 1] = uint.Parse(configValue);
                    }

                    if (configType == "1" && configName == "正限位PEL信号" && configItem == "PEL轴映射类型" && axisCount == i)
                    {
                        if (configValue == "正限位")
                        {
                            pelioaxistype[i - 1] = 0;
                        }
                        if (configValue == "负限位")
                        {
                            pelioaxistype[i - 1] = 1;
                        }
                        if (configValue == "原点")
                        {
                            pelioaxistype[i - 1] = 2;
                        }
                        if (configValue == "伺服报警")
                        {
                            pelioaxistype[i - 1] = 3;
                        }
                        if (configValue == "伺服准备")
                        {
                            pelioaxistype[i - 1] = 4;
                        }
                        if (configValue == "伺服到位")
                        {
                            pelioaxistype[i - 1] = 5;
                        }
                        if (configValue == "通用输入")
                        {
                            pelioaxistype[i - 1] = 6;
                        }
                    }
                    // The PEL number goes into elioaxisno, the array configLoad fills from I/O map
                    // index 0.
                    if (configType == "1" && configName == "正限位PEL信号" && configItem == "PEL轴映射编号" && axisCount == i)
                    {
                        elioaxisno[i - 1] = ushort.Parse(configValue);
                    }
                    if (configType == "1" && configName == "正限位PEL信号" && configItem == "PEL滤波时间" && axisCount == i)
                    {
                        peliofilterTime[i - 1] = double.Parse(configValue);
                    }

                    if (configType == "1" && configName == "负限位NEL信号" && configItem == "NEL轴映射类型" && axisCount == i)
                    {
                        if (configValue == "正限位")
                        {
                            nelioaxistype[i - 1] = 0;
                        }
                        if (configValue == "负限位")
                        {
                            nelioaxistype[i - 1] = 1;
                        }
                        if (configValue == "原点")
                        {
                            nelioaxistype[i - 1] = 2;
                        }
                        if (configValue == "伺服报警")
                        {
                            nelioaxistype[i - 1] = 3;
                        }
                        if (configValue == "伺服准备")
                        {
                            nelioaxistype[i - 1] = 4;
                        }
                        if (configValue == "伺服到位")
                        {
                            nelioaxistype[i - 1] = 5;
                        }
                        if (configValue == "通用输入")
                        {
                            nelioaxistype[i - 1] = 6;
                        }
                    }
                    if (configType == "1" && configName == "负限位NEL信号" && configItem == "NEL轴映射编号" && axisCount == i)
                    {
                        nelioaxisno[i - 1] = ushort.Parse(configValue);
                    }
                    if (configType == "1" && configName == "负限位NEL信号" && configItem == "NEL滤波时间" && axisCount == i)
                    {
                        nelioFilterTime[i - 1] = double.Parse(configValue);
                    }

                    if (configType == "1" && configName == "ORG原点信号" && configItem == "ORG轴映射类型" && axisCount == i)
                    {
                        if (configValue == "正限位")
                        {
                            orgioaxistype[i - 1] = 0;
                        }
                        if (configValue == "负限位")
                        {
                            orgioaxistype[i - 1] = 1;
                        }
                        if (configValue == "原点")
                        {
                            orgioaxistype[i - 1] = 2;
                        }
                        if (configValue == "伺服报警")
                        {
                            orgioaxistype[i - 1] = 3;
                        }
                        if (configValue == "伺服准备")
                        {
                            orgioaxistype[i - 1] = 4;
                        }
                        if (configValue == "伺服到位")
                        {
                            orgioaxistype[i - 1] = 5;
                        }
                        if (configValue == "通用输入")
                        {
                            orgioaxistype[i - 1] = 6;
                        }
                    }
                    if (configType == "1" && configName == "ORG原点信号" && configItem == "ORG轴映射编号" && axisCount == i)
                    {
                        orgioaxisno[i - 1] = ushort.Parse(configValue);
                    }
                    if (configType == "1" && configName == "ORG原点信号" && configItem == "ORG滤波时间" && axisCount == i)
                    {
                        orgioFilterTime[i - 1] = double.Parse(configValue);
                    }

                    // Writes the same homeMode slot as the 原点有效电平 row; for one axis, whichever of
                    // the two rows comes later in table order sets the value sent by
                    // set_home_pin_logic.
                    if (configType == "1" && configName == "ORG原点信号" && configItem == "ORG有效电平选择" && axisCount == i)
                    {
                        if (configValue == "低电平")
                        {
                            homeMode[i - 1] = 0;
                        }
                        if (configValue == "高电平")
                        {
                            homeMode[i - 1] = 1;
                        }
                    }



                    // Parsed for every model, but backlash is sent only on the LTDMC path.
                    if (configType == "1" && configName == "反向间隙设置" && configItem == "反向间隙设置" && axisCount == i)
                    {
                        backlash[i - 1] = int.Parse(configValue);
                    }
                    // Parsed for every model, but the backlash time is sent only for the six
                    // models in the inner list below.
                    if (configType == "1" && configName == "反向间隙设置" && configItem == "反向间隙时间" && axisCount == i)
                    {
                        backlashTime[i - 1] = double.Parse(configValue);
                    }
                    //脉冲当量设置
                    if (configType == "1" && configName == "脉冲当量设置" && configItem == "脉冲当量" && axisCount == i)
                    {
                        // Parsed for every model; set_equiv is called only for those same six
                        // models.
                        equiv[i - 1] = double.Parse(configValue);
                    }
                }

            }
            // Second pass: send each axis through the CardFunction object for the model. On this
            // path set_el_mode comes after the signal maps, the mode setters and the ALM, EMG, INP
            // and DSTP setters.
            if (m_cardType == "DMC3400"||m_cardType== "DMC3600" || m_cardType== "DMC3800" || m_cardType== "DMC3C00" || m_cardType== "DMC5600" || m_cardType== "DMC5400" || m_cardType== "DMC5800" || m_cardType== "DMC5C00"|| m_cardType=="DMC3410"||m_cardType=="DMC5410" || m_cardType== "DMC5801"|| m_cardType== "DMC5401") //DMC3400系列
            {
                // The ushort counter indexes the arrays and is also the card axis number 0..n-1;
                // table axis k was stored in slot k-1.
                for (ushort i = 0; i < m_totalAxisNum; i++)
                {

                    // Writes the seven signal maps with the same index numbers configLoad reads: 0
                    // PEL, 1 NEL, 2 ORG, 3 EMG, 4 DSTP, 5 ALM and 7 INP.
                    CardFunction.m_LTDMC.set_AxisIoMap(cardNo, i, 0, pelioaxistype[i], elioaxisno[i], peliofilterTime[i]);
                    CardFunction.m_LTDMC.set_AxisIoMap(cardNo, i, 1, nelioaxistype[i], nelioaxisno[i], nelioFilterTime[i]);
                    CardFunction.m_LTDMC.set_AxisIoMap(cardNo, i, 2, orgioaxistype[i], orgioaxisno[i], orgioFilterTime[i]);
                    CardFunction.m_LTDMC.set_AxisIoMap(cardNo, i, 3, emgioaxistype[i], emgioaxisno[i], emgioFilterTime[i]);
                    CardFunction.m_LTDMC.set_AxisIoMap(cardNo, i, 4, dstpioaxistype[i], dstpioaxisno[i], dstpioFilterTime[i]);
                    CardFunction.m_LTDMC.set_AxisIoMap(cardNo, i, 5, almioaxistype[i], almioaxisno[i], almioFilterTime[i]);
                    CardFunction.m_LTDMC.set_AxisIoMap(cardNo, i, 7, inpioaxistype[i], inpioaxisno[i], inpioFilterTime[i]);


                    CardFunction.m_LTDMC.set_pulse_outmode(cardNo, i, pulseoutMode[i]);//1                    
                    CardFunction.m_LTDMC.set_counter_inmode(cardNo, i, counterMode[i]);//2              
                    // The EZ mode and home pin logic are sent with literal 0 for their extra
                    // arguments rather than the filter values configLoad read.
                    CardFunction.m_LTDMC.set_ez_mode(cardNo, i, ezMode[i], 0, 0);//3
                    CardFunction.m_LTDMC.set_home_pin_logic(cardNo, i, homeMode[i], 0);//4
                    // homemode gets homeMode1 (0), the table's speed and mode, and a literal 1 as
                    // its last argument.
                    CardFunction.m_LTDMC.set_homemode(cardNo, i, homeMode1, homeVel[i], homeInmode[i], 1);//5
                    // The second argument is 0, and the negative limit goes before the positive,
                    // in the order get_softlimit used.
                    CardFunction.m_LTDMC.set_softlimit(cardNo, i, slEnable[i], 0, slAction[i], slNegative[i], slPositive[i]);//13-16

                    // The ALM mode is sent with 0 as its last argument; the almMode array that
                    // configLoad fills has no counterpart in this method.
                    CardFunction.m_LTDMC.set_alm_mode(cardNo, i, almEnable[i], almLogic[i], 0);//18-20
                    CardFunction.m_LTDMC.set_emg_mode(cardNo, i, emgEnable[i], emgLogic[i]);//24-25
                    CardFunction.m_LTDMC.set_inp_mode(cardNo, i, inpEnable[i], inpLogic[i]);//30-31
                    CardFunction.m_LTDMC.set_dstp_mode(cardNo, i, dstpEnable[i], dstpLogic[i], dstpDelay[i]);//36-38
                    CardFunction.m_LTDMC.set_el_mode(cardNo, i, elMode[i], elLogic[i], elStopMode[i]);//7,8,9，设置硬件限位参数
                    CardFunction.m_LTDMC.set_backlash(cardNo, i, backlash[i]);//41反向间隙设置
                    // The equivalent and backlash time are sent only for the six models configLoad
                    // reads them from; other models skip both although their rows were parsed
                    // above.
                    if (m_cardType == "DMC5400" || m_cardType == "DMC5600" || m_cardType == "DMC5800" || m_cardType == "DMC5C00"|| m_cardType== "DMC5801"|| m_cardType== "DMC5401")
                    {
                        CardFunction.m_LTDMC.set_equiv(cardNo, i, equiv[i]);//4
                        LTDMC.dmc_set_backlash_unit(cardNo, i, backlashTime[i]);//42反向间隙补偿时间
                    }

                }

            }


            // DMC2410C, DMC5480 and DMC1C80 send the same subset they read: no I/O maps, INP,
            // DSTP, backlash or equivalent.
            if (m_cardType == "DMC2410C")//DMC2410C系列
            {
                for (ushort i = 0; i < m_totalAxisNum; i++)
                {
                    CardFunction.m_2410C.set_pulse_outmode(cardNo, i, pulseoutMode[i]);//1                    
                    CardFunction.m_2410C.set_counter_inmode(cardNo, i, counterMode[i]);//2              
                    CardFunction.m_2410C.set_ez_mode(cardNo, i, ezMode[i], 0, 0);//3
                    CardFunction.m_2410C.set_home_pin_logic(cardNo, i, homeMode[i], 0);//4
                    CardFunction.m_2410C.set_homemode(cardNo, i, homeMode1, homeVel[i], homeInmode[i], homeMode2);//5
                    CardFunction.m_2410C.set_softlimit(cardNo, i, slEnable[i], 0, slAction[i], slNegative[i], slPositive[i]);//13-16
                    CardFunction.m_2410C.set_alm_mode(cardNo, i, almEnable[i], almLogic[i], 0);//18-20
                    CardFunction.m_2410C.set_emg_mode(cardNo, i, emgEnable[i], emgLogic[i]);//24-25
                    CardFunction.m_2410C.set_el_mode(cardNo, i, elMode[i], elLogic[i], elStopMode[i]);//7,8,9，设置硬件限位参数
                }
            }
            if (m_cardType == "DMC5480")//5480系列
            {
                for (ushort i = 0; i < m_totalAxisNum; i++)
                {
                    CardFunction.m_5480.set_pulse_outmode(cardNo, i, pulseoutMode[i]);//1                    
                    CardFunction.m_5480.set_counter_inmode(cardNo, i, counterMode[i]);//2              
                    CardFunction.m_5480.set_ez_mode(cardNo, i, ezMode[i], 0, 0);//3
                    CardFunction.m_5480.set_home_pin_logic(cardNo, i, homeMode[i], 0);//4
                    CardFunction.m_5480.set_homemode(cardNo, i, homeMode1, homeVel[i], homeInmode[i], homeMode2);//5
                    CardFunction.m_5480.set_softlimit(cardNo, i, slEnable[i], 0, slAction[i], slNegative[i], slPositive[i]);//13-16
                    CardFunction.m_5480.set_alm_mode(cardNo, i, almEnable[i], almLogic[i], 0);//18-20
                    CardFunction.m_5480.set_emg_mode(cardNo, i, emgEnable[i], emgLogic[i]);//24-25
                    CardFunction.m_5480.set_el_mode(cardNo, i, elMode[i], elLogic[i], elStopMode[i]);//7,8,9，设置硬限位参数
                }
            }
            if (m_cardType == "DMC1C80")//1C80系列
            {
                for (ushort i = 0; i < m_totalAxisNum; i++)
                {
                    CardFunction.m_1C80.set_pulse_outmode(cardNo, i, pulseoutMode[i]);//1                    
                    CardFunction.m_1C80.set_counter_inmode(cardNo, i, counterMode[i]);//2              
                    CardFunction.m_1C80.set_ez_mode(cardNo, i, ezMode[i], 0, 0);//3
                    CardFunction.m_1C80.set_home_pin_logic(cardNo, i, homeMode[i], 0);//4
                    CardFunction.m_1C80.set_homemode(cardNo, i, homeMode1, homeVel[i], homeInmode[i], homeMode2);//5
                    CardFunction.m_1C80.set_softlimit(cardNo, i, slEnable[i], 0, slAction[i], slNegative[i], slPositive[i]);//13-16
                    CardFunction.m_1C80.set_alm_mode(cardNo, i, almEnable[i], almLogic[i], 0);//18-20
                    CardFunction.m_1C80.set_el_mode(cardNo, i, elMode[i], elLogic[i], elStopMode[i]);//7,8,9，设置硬限位参数
                }
                // On DMC1C80 the EMG settings are sent for axis 0 only, taken from table axis 1
                // (slot 0); the EMG rows of the other axes are parsed but not sent.
                CardFunction.m_1C80.set_emg_mode(cardNo, 0, emgEnable[0], emgLogic[0]);//急停开启，1C80依然需要开启一个轴的急停开关
            }
        }

        /// <summary>
        /// Stores one edited grid value in m_table. index is the grid column index, which equals
        /// the table's 1-based 轴数; title is the translated label from cell 0; group is the 配置类型 the
        /// grid shows, "1" or "3".
        /// </summary>
        private void writeTable(int index, String title, String value, string group)
        {
            string tmpString = "";
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow column in m_table.Rows)
                {
                    string configType = column["配置类型"].ToString();
                    string configName = column["配置名称"].ToString();
                    // 配置名称 and 配置值 are translated here as well, but only the translated 配置项, with
                    // type and axis, takes part in the match.
                    tmpString = configName;
                    GlobalVariables.g_LangManager.GetGridContext(tmpString, ref tmpString);
                    configName = tmpString;
                    string configItem = column["配置项"].ToString();
                    tmpString = configItem;
                    GlobalVariables.g_LangManager.GetGridContext(tmpString, ref tmpString);
                    configItem = tmpString;
                    string configValue = column["配置值"].ToString();
                    tmpString = configValue;
                    GlobalVariables.g_LangManager.GetGridContext(tmpString, ref tmpString);
                    configValue = tmpString;
                    string configControl = column["内容"].ToString();
                    string axixNumber = column["轴数"].ToString();//0~65535
                    // Every row's 轴数 is parsed, so non-integer text in any row throws out to the
                    // calling handler.
                    int axisCount = int.Parse(axixNumber);
                    // Every matching row is updated, not only the first. Example: a check box in
                    // column 2 under a 配置类型 "1" item updates each row with that translated 配置项,
                    // 配置类型 "1" and 轴数 2.
                    if (configType == group && axisCount == index && title == configItem)
                    {
                        // Check box cells hold bool values, and their ToString gives "False" or
                        // "True"; these become "0" or "1", the form configLoad uses for enable
                        // flags. value is reassigned, so the converted text also serves any later
                        // matching rows.
                        if (value == "False")
                        {
                            value = "0";
                        }
                        if (value == "True")
                        {
                            value = "1";
                        }
                        tmpString = value;
                        // The grid text passes through GetGridStrName before it is stored. The
                        // table keeps whatever the ref argument holds on return, and confingSend
                        // later compares that against its fixed texts.
                        GlobalVariables.g_LangManager.GetGridStrName(tmpString, ref tmpString);
                        value = tmpString;
                        column["配置值"] = value;
                    }

                }
            }
        }

        /// <summary>
        /// Checks an edit in axisConfigLeft and copies it into m_table under 配置类型 "1", using the
        /// edited column index as the table 轴数.
        /// </summary>
        private void axisConfigLeft_CellValueChanged(object sender, DataGridViewCellEventArgs e)
        {
            

            // The axis count is recounted the same way as in the Init methods; this scan sits
            // outside the try block, so a parse failure here is not caught below.
            int totalAxisRow = 2;//运动控制卡可用轴数
            //配置标题栏
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string configType = row["配置类型"].ToString();
                    if (configType == "0")
                    {
                        string counts = row["轴数"].ToString();//卡号相同的轴数可能不同
                        totalAxisRow = (int)int.Parse(counts);
                        if (totalAxisRow < 2)
                        {
                            totalAxisRow = 2;//最少两行
                        }
                    }
                }
            }
            try
            {
                // A null cell Value makes ToString throw, which the catch below reports as an
                // input error.
                string tmp_cellValue = axisConfigLeft.Rows[e.RowIndex].Cells[e.ColumnIndex].Value.ToString();
                string tmp_cellKey = axisConfigLeft.Rows[e.RowIndex].Cells[0].Value.ToString();
                // Only text box cells are checked as numbers; combo and check box values reach the
                // table unchecked.
                Type type = axisConfigLeft.Rows[e.RowIndex].Cells[e.ColumnIndex].GetType();
                if (type == typeof(System.Windows.Forms.DataGridViewTextBoxCell))
                {
                    double temp = Convert.ToDouble(tmp_cellValue);
                }                                                    
                // Set before the table write; writeFileToolStripMenuItem_Click and
                // writeCardToolStripMenuItem_Click set it back to false.
                configurationForm.m_bWritePARAM = true;
                //通过查表写入于表格中
                String axisStr = "1";
                // "1" limits the write to 配置类型 "1" rows. Example: editing the cell under header
                // "#1" (column index 2) writes to the rows with 轴数 2.
                writeTable(e.ColumnIndex, tmp_cellKey, tmp_cellValue, axisStr);
            }
            catch
            {
                // The catch handles failures from the value checks and from writeTable alike.
                String errorStr = "参数输入错误";
                String promptStr = "提示";
                GlobalVariables.g_LangManager.GetPromptContext(errorStr, ref errorStr);
                GlobalVariables.g_LangManager.GetPromptContext(promptStr, ref promptStr);
                MessageBox.Show(errorStr, promptStr);//是数字不合法什么的
                // Assigning Value raises CellValueChanged again with 0. That nested call checks
                // "0", sets m_bWritePARAM and writes "0" into the table before CancelEdit runs.
                axisConfigLeft.Rows[e.RowIndex].Cells[e.ColumnIndex].Value = 0;
                axisConfigLeft.CancelEdit();
            }
  
        }

        /// <summary>
        /// Copies an edit in commonConfigLeft into m_table under 配置类型 "3", with no number check and
        /// no try block, so a null cell value or non-integer 轴数 throws out of the handler.
        /// </summary>
        private void commonConfigLeft_CellValueChanged(object sender, DataGridViewCellEventArgs e)
        {

            int totalAxisRow = 2;//运动控制卡可用轴数
            //配置标题栏
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string configType = row["配置类型"].ToString();
                    if (configType == "0")
                    {
                        string counts = row["轴数"].ToString();//卡号相同的轴数可能不同
                        totalAxisRow = (int)int.Parse(counts);
                        if (totalAxisRow < 2)
                        {
                            totalAxisRow = 2;//最少两行
                        }
                    }
                }
            }
            {
                string tmp_cellValue = commonConfigLeft.Rows[e.RowIndex].Cells[e.ColumnIndex].Value.ToString();
                string tmp_cellKey = commonConfigLeft.Rows[e.RowIndex].Cells[0].Value.ToString();

                // The column index again stands for 轴数; commonConfigLeft's only value column is at
                // index 1, so edits there write to rows with 轴数 1.
                string axisStr = "3";
                writeTable(e.ColumnIndex, tmp_cellKey, tmp_cellValue, axisStr);
            }
        }



        private void commonConfigRight_CellValueChanged(object sender, DataGridViewCellEventArgs e)
        {

        }

        /// <summary>
        /// Wired to CellEndEdit in InitializeComponent; it takes no action.
        /// </summary>
        private void axisConfigLeft_CellEndEdit(object sender, DataGridViewCellEventArgs e)
        {
        }

        /// <summary>
        /// Wired to Leave in InitializeComponent; it takes no action.
        /// </summary>
        private void axisConfigLeft_Leave(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Paints three regions of axisConfigLeft itself: row headers, read-only value cells and
        /// the label column. Setting e.Handled stops the grid's own painting of those cells.
        /// </summary>
        private void axisConfigLeft_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            // ColumnIndex -1 is the row header column; every paint part except ContentBackground
            // is drawn, then the cell is marked handled.
            if (e.RowIndex >= 0 && e.ColumnIndex == -1)
            {
                e.Paint(e.CellBounds, DataGridViewPaintParts.Background | DataGridViewPaintParts.Border | DataGridViewPaintParts.ContentForeground | DataGridViewPaintParts.ErrorIcon | DataGridViewPaintParts.Focus | DataGridViewPaintParts.SelectionBackground);
                e.Handled = true;
            }
            //添加列值区域背景
            if (e.ColumnIndex > 0 && e.RowIndex >= 0 && axisConfigLeft.Rows[e.RowIndex].Cells[e.ColumnIndex].ReadOnly == true)
            {
                // The fill rectangle starts 1 px above the cell: a cell at Y 46 is filled from Y
                // 45 with the cell's own height.
                Rectangle r1 = e.CellBounds;
                Point p1 = r1.Location;
                Rectangle rect = new Rectangle(p1.X, e.CellBounds.Location.Y-1, e.CellBounds.Width, e.CellBounds.Height);

                SolidBrush whiteBrush = new SolidBrush(Color.LightGray);
                Pen redPen = new Pen(Color.Black);
                Rectangle r2 = e.CellBounds;
                {
                    Point p2 = r2.Location;
                    // The image is stretched to the cell width plus 10 px, so it reaches 10 px
                    // into the cell to the right.
                    Rectangle rect2 = new Rectangle(p2.X, e.CellBounds.Location.Y, e.CellBounds.Width + 10, e.CellBounds.Height);
                    System.Drawing.Image image = null;
                    // The grid image is taken from the project resources on every paint of every
                    // affected cell.
                    image = FenroFen.Properties.Resources.grid;

                    e.Graphics.FillRectangle(whiteBrush, rect);
                    e.Graphics.DrawImage(image, rect2);
                    // No text is drawn for read-only value cells, and with Handled set the grid
                    // draws none either.
                    e.Handled = true;
                }
            }
            //添加第一列背景

            if (e.ColumnIndex == 0 && e.RowIndex >= 0)
            {
                SolidBrush blackBrush = new SolidBrush(Color.Black);
                // Label text is drawn in a fixed 宋体 9 point font, not in the cell's style font.
                Font ft = new Font("宋体", 9);//设置大小；例如窗体的日期
                String keyStr = axisConfigLeft.Rows[e.RowIndex].Cells[e.ColumnIndex].Value.ToString();
                  Rectangle r1 = e.CellBounds;
                Point p1 = r1.Location;
                Rectangle rect = new Rectangle(p1.X, e.CellBounds.Location.Y - 1, e.CellBounds.Width, e.CellBounds.Height);

                SolidBrush whiteBrush = new SolidBrush(Color.LightGray);
                Pen redPen = new Pen(Color.Black);
                Rectangle r2 = e.CellBounds;
                {
                    Point p2 = r2.Location;
                    // Here the image is 1 px narrower than the cell, so it stays inside the label
                    // column.
                    Rectangle rect2 = new Rectangle(p2.X, e.CellBounds.Location.Y, e.CellBounds.Width - 1, e.CellBounds.Height);
                    System.Drawing.Image image = null;
                    image = FenroFen.Properties.Resources.grid;
                    e.Graphics.FillRectangle(whiteBrush, rect);
                    e.Graphics.DrawImage(image, rect2);
                    // The text's top edge sits 4 px above the vertical middle: with Y 46 and
                    // height 23, y = 46 - 4 + 11 = 53, since height/2 is integer division.
                    e.Graphics.DrawString(keyStr, ft, blackBrush, (float)e.CellBounds.Location.X , (float)(e.CellBounds.Location.Y -4 +e.CellBounds.Height/2));//第一列显示“参数项”    
                    e.Handled = true;
                }  
            }
           
        }

        /// <summary>
        /// Reloads the table for m_cardType through mainForm and rebuilds both grids from it.
        /// </summary>
        private void readFileToolStripMenuItem_Click(object sender, EventArgs e)
        {
            axisConfigLeft.CurrentCell = null;//先释放当前单元格，Mono 下清除列时当前单元格会越界
            // Columns must be cleared because the Init methods insert header columns without
            // removing old ones; without this each reload would add another full set of columns.
            axisConfigLeft.Columns.Clear();
            axisConfigLeft.DataSource = null;
       
            // Same clearing for the common grid, which configCreat also rebuilds.
            commonConfigLeft.Columns.Clear();
            commonConfigLeft.DataSource = null;
            // The current tab's entry is dropped and loadTable called before m_table is taken from
            // the list again. configLoad is not called, so the values come from what loadTable
            // loaded, not from the card.
            mainForm.m_tableList.RemoveAt(mainForm.m_curindex);
            mainForm.loadTable(m_cardType);
            m_table = mainForm.m_tableList[mainForm.m_curindex];

            // Rebuilds from the newly assigned m_table, with row values as loadTable left them.
            configCreat();

            // openGrid is applied again to the rebuilt grids, as in configControl_Load.
            GlobalVariables.openGrid(axisConfigLeft);
            GlobalVariables.openGrid(commonConfigLeft);
        }

        /// <summary>
        /// 从卡中读取数据到表格中
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void readCardToolStripMenuItem_Click(object sender, EventArgs e)
        {
            axisConfigLeft.CurrentCell = null;//先释放当前单元格，Mono 下清除列时当前单元格会越界
            axisConfigLeft.Columns.Clear();
            axisConfigLeft.DataSource = null;
            // Writes the card's values into m_table before the grids are rebuilt, so the new cells
            // show them. The array size is the m_totalAxisNum set at load time; the table is not
            // read again for the axis count.
            configLoad();

            commonConfigLeft.Columns.Clear();
            commonConfigLeft.DataSource = null;
            // Rebuilds both grids after both have been cleared of columns.
            configCreat();

            GlobalVariables.openGrid(axisConfigLeft);
            GlobalVariables.openGrid(commonConfigLeft);
        }

        /// <summary>
        ///  将表格数据写入文件
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void writeFileToolStripMenuItem_Click(object sender, EventArgs e)
        {

            axisConfigLeft.EndEdit();//先提交正在编辑的单元格，Mono 下点菜单时下拉单元格仍在编辑中
            // Saves the current m_table, including every edit stored by writeTable;
            // GlobalVariables.saveTable decides where it goes.
            GlobalVariables.saveTable(m_cardType, m_table);//写入选定文件

            // Cleared only after saveTable returns; if saveTable throws, the flag stays set.
            configurationForm.m_bWritePARAM = false;
        }

        /// <summary>
        /// 将表格数据写入DMC控制卡
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void writeCardToolStripMenuItem_Click(object sender, EventArgs e)
        {
            axisConfigLeft.EndEdit();//先提交正在编辑的单元格，Mono 下点菜单时下拉单元格仍在编辑中
            // confingSend returns early when m_cardNo is -1, and the flag below is cleared in that
            // case too; if confingSend throws on a parse error, the flag is not cleared.
            confingSend();
            configurationForm.m_bWritePARAM = false;
        }

        /// <summary>
        /// 美化datagridview的选中颜色
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void axisConfigLeft_CellFormatting(object sender, DataGridViewCellFormattingEventArgs e)
        {
            // The selection color is chosen from the grid's current cell rather than from the cell
            // being formatted; while the current cell is in column 0 nothing changes.
            if (axisConfigLeft.CurrentCell.ColumnIndex > 0)//判断当前选中单元格是否不在第一列
            {
                // When the current cell is read-only, every formatted cell beyond column 0 gets a
                // LightGray selection background; otherwise cells get the grid's default.
                if (e.ColumnIndex > 0 && axisConfigLeft.CurrentCell.ReadOnly == true)//判断是否为定义好的任一只读行
                {
                  
                    e.CellStyle.SelectionBackColor = Color.LightGray;
                    
                    
                }
                else
                {
                    e.CellStyle.SelectionBackColor = axisConfigLeft.DefaultCellStyle.SelectionBackColor;//否则赋系统默认的选中颜色   
                }
            }
        }

        /// <summary>
        /// Commits a pending edit in a value column as soon as the current cell turns dirty, so
        /// CellValueChanged, and with it writeTable, runs on each check box click or combo pick
        /// rather than when the cell is left.
        /// </summary>
        private void axisConfigLeft_CurrentCellDirtyStateChanged(object sender, EventArgs e)
        {
            axisConfigLeft.CurrentCell.GetType();

            if (axisConfigLeft.CurrentCell.ColumnIndex >= 1  )
            {
                axisConfigLeft.EndEdit();
                // Clearing the selection after the commit takes the highlight off the edited cell.
                axisConfigLeft.ClearSelection();
            }
        }

        private void axisConfigLeft_CellEnter(object sender, DataGridViewCellEventArgs e)
        {

        }

        /// <summary>
        /// Wired to the 帮助 item's Click; it takes no action, and its drop-down item does the work.
        /// </summary>
        private void 帮助ToolStripMenuItem_Click(object sender, EventArgs e)
        {

        }

        private void 使用帮助ToolStripMenuItem_Click(object sender, EventArgs e)
        {
            // Passed to Help.ShowHelp without a directory part, opened at its keyword index with
            // the keyword "参数设置".
            String fileName = "motionHelp.chm";
            //搜索栏出现“参数设置”
            Help.ShowHelp(this, fileName, HelpNavigator.KeywordIndex, "参数设置");
        }

    }
}
