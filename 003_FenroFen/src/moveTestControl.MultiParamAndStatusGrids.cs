/*
 * Fills the motion-test control's DataGridViews from the config table m_table. One method lays out
 * a parameter grid for several axes; two lay out status grids with position, speed and state rows.
 * Each method first scans m_table for rows of config type "0" to read the axis count, raised to at
 * least 2, and inserts the columns; it then builds rows cell by cell. Every shown label and most
 * values pass through GlobalVariables.g_LangManager.GetGridContext, which replaces the string in
 * place through its ref argument. The parameter grid pairs rows by translated config name and item
 * and by axis number, so matching relies on both sides being translated the same way.
 */
using System;
using System.Drawing;
using System.Data;
using System.Linq;
using System.Windows.Forms;

namespace FenroFen
{
    #region MoveTest界面UserControl类
    /// <summary>
    /// MoveControl界面组件
    /// </summary>
    public partial class moveTestControl : UserControl
    {
        #region 功能参数显示
        /// <summary>
        /// 显示多轴的功能参数
        /// </summary>
        /// <param name="dgv"></param>
        private void creatMultiDataRight(DataGridView dgv)
        {
            // Builds the parameter grid in two passes over m_table: the first creates the columns
            // from each config type "0" row, the second turns config type "8" rows into grid rows.
            // Existing columns, rows and data binding are dropped first, because a WinForms grid
            // with a DataSource does not accept rows added by hand.
            dgv.Columns.Clear();
            dgv.Rows.Clear();
            dgv.DataSource = null;
            //生成数据表的头.
            int iAxisNum = 2;

            // head is a scratch string reused for every translation below; this starting value is
            // replaced before it is read.
            string head = m_headText;
            // The axis count stays 2 unless a config type "0" row supplies one; with an empty
            // table neither pass runs and the grid is left with no columns or rows.
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow dr in m_table.Rows)
                {
                    string type = dr["配置类型"].ToString();

                    // Each config type "0" row sets the axis count and inserts the two columns;
                    // the count read here decides how many per-axis cells each row gets in the
                    // second pass.
                    if (type == "0")
                    {
                        string strAsix_num = dr["轴数"].ToString();

                        // int.Parse throws FormatException if the axis-count cell is empty or not
                        // an integer, which stops the whole grid build.
                        iAxisNum = int.Parse(strAsix_num);

                        // Counts below 2 are raised to 2, so a stored 0 or 1 still yields lookups
                        // for axes 1 and 2 later.
                        if (iAxisNum < 2)
                        {
                            iAxisNum = 2;
                        }

                        DataGridViewTextBoxColumn column = new DataGridViewTextBoxColumn();
                        //生成第1个字段.
                        column.HeaderText = "参数项";

                        head = column.HeaderText;
                        // The header text goes in and comes back through the ref argument as the
                        // language manager's grid text.
                        GlobalVariables.g_LangManager.GetGridContext(head, ref head);

                        column.HeaderText = head;

                        // Freezing the label column keeps it in view while the user scrolls
                        // horizontally across the value cells.
                        column.Frozen = true;
                        column.SortMode = DataGridViewColumnSortMode.NotSortable;
                        column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                        column.DefaultCellStyle.BackColor = Color.LightGray;
                        // Width left for the value column is the grid width minus the label column
                        // and a 40-pixel margin; with the default column width of 100 and a
                        // 500-pixel grid this gives 360.
                        int nFormerWidth = dgv.Width - column.Width - 40;
                        dgv.Columns.Insert(0, column);

                        //生成第2个字段.
                        column = new DataGridViewTextBoxColumn();
                        // The value column has no header text and takes the width computed above.
                        column.HeaderText = "";
                        column.Width = nFormerWidth;
                        column.SortMode = DataGridViewColumnSortMode.NotSortable;
                        column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                        dgv.Columns.Insert(1, column);
                    }
                }
            }

            //填入数据表的参数信息.
            if (m_table.Rows.Count > 0)
            {
                // Second pass: every table row is a candidate; only config type "8" rows at level
                // "1" with axis "0" or "1" produce a grid row, all others fall through.
                foreach (DataRow dr in m_table.Rows)
                {
                    string type = dr["配置类型"].ToString();
                    string pairName = dr["配置名称"].ToString();
                    head = pairName;
                    GlobalVariables.g_LangManager.GetGridContext(head, ref head);

                    pairName = head;

                    string pairKey = dr["配置项"].ToString();

                    // pairLabelKey keeps the untranslated item name, because the skip list
                    // m_strFob is compared against the raw key, not the translated one.
                    string pairLabelKey = pairKey;
                    head = pairKey;
                    GlobalVariables.g_LangManager.GetGridContext(head, ref head);

                    pairKey = head;

                    string pairLevel = dr["级别"].ToString();
                    string pairValue = dr["配置值"].ToString();
                    string pairControl = dr["控件类型"].ToString();
                    string pairAsixNum = dr["轴数"].ToString();

                    bool bfob = false;
                    ////指定跳过的字符
                    foreach (string strFob in m_strFob)
                    {
                        // A row whose raw item name is in m_strFob is left out entirely, and with
                        // it, for a group header, all of its child rows.
                        if (pairLabelKey == strFob)
                        {
                            bfob = true;
                            break;
                        }
                    }


                    if (bfob == false)
                    {
                        // Level "1" with axis "0" marks a group header: it becomes a collapsible
                        // row whose children are the level "2" items with the same config name.
                        if (type == "8" && pairLevel == "1" && pairAsixNum == "0")//23.06.09 #V3.0.0 only for data
                        {
                            //创建收缩性的GridRow.
                            MyDataGridView.CollapseDataGridViewRow collapseRow = new MyDataGridView.CollapseDataGridViewRow();
                            collapseRow.DefaultCellStyle.BackColor = Color.LightGray;
                            // The header row is created with IsCollapse true, unlike the level "1"
                            // axis "1" rows further down, which set it false.
                            collapseRow.IsCollapse = true;
                            DataGridViewTextBoxCell cell = new DataGridViewTextBoxCell();
                            cell.Value = pairKey;
                            // The label keeps the grid's default font and adds bold to that font's
                            // existing style.
                            Font font = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);
                            cell.Style.Font = font;
                            collapseRow.Cells.Add(cell);
                            collapseRow.ReadOnly = true;

                            // Scans the whole table for this group's children; the name test
                            // compares translated names, so a child joins only if its name
                            // translates to the same text as the header's.
                            foreach (DataRow pr in m_table.Rows)
                            {
                                string subType = pr["配置类型"].ToString();
                                string subPairName = pr["配置名称"].ToString();
                                head = subPairName;
                                GlobalVariables.g_LangManager.GetGridContext(head, ref head);

                                subPairName = head;

                                string subPairKey = pr["配置项"].ToString();
                                head = subPairKey;
                                GlobalVariables.g_LangManager.GetGridContext(head, ref head);

                                subPairKey = head;

                                string subPairLevel = pr["级别"].ToString();
                                string subPairValue = pr["配置值"].ToString();
                                string subPairControl = pr["控件类型"].ToString();
                                string subPairAsixNum = pr["轴数"].ToString();
                                // Every table row is parsed here, not just matching ones, so a
                                // non-integer axis cell anywhere in m_table throws.
                                int iPairAsixNum = int.Parse(subPairAsixNum);

                                // Only the axis "1" entry of a level "2" item starts a child row;
                                // the item's entries for other axes are picked up by the per-axis
                                // loop below, so an item with no axis "1" entry gets no row at
                                // all.
                                if (subType == "8" && subPairName == pairName && subPairLevel == "2" && subPairAsixNum =="1")
                                {
                                    DataGridViewRow dr_sub = new DataGridViewRow();

                                    DataGridViewTextBoxCell cell_sub = new DataGridViewTextBoxCell();
                                    cell_sub.Value = subPairKey;
                                    dr_sub.Cells.Add(cell_sub);
                                    // The item label cell is read-only; the value cells added
                                    // after it stay editable.
                                    cell_sub.ReadOnly = true;

                                    // Appends cells axis by axis from 1 to iAxisNum, rescanning
                                    // the whole table for each axis to find the row with the same
                                    // name, item, level "2" and that axis number. With iAxisNum 3
                                    // and one match per axis, the child row holds the label and
                                    // then the axis 1, 2 and 3 cells.
                                    for (int i = 1; i <= iAxisNum; i++)
                                    {
                                        foreach (DataRow pr_sub in m_table.Rows)
                                        {
                                            string pr_type = pr_sub["配置类型"].ToString();
                                            string pr_pairName = pr_sub["配置名称"].ToString();
                                            head = pr_pairName;
                                            GlobalVariables.g_LangManager.GetGridContext(head, ref head);

                                            pr_pairName = head;

                                            string pr_pairKey = pr_sub["配置项"].ToString();
                                            head = pr_pairKey;
                                            GlobalVariables.g_LangManager.GetGridContext(head, ref head);

                                            pr_pairKey = head;

                                            string pr_pairLevel = pr_sub["级别"].ToString();
                                            string pr_pairValue = pr_sub["配置值"].ToString();
                                            head = pr_pairValue;
                                            GlobalVariables.g_LangManager.GetGridContext(head, ref head);

                                            // The config value is run through the language manager
                                            // before it is shown, just like the labels.
                                            pr_pairValue = head;

                                            string pr_pairControl = pr_sub["控件类型"].ToString();
                                            string pr_pairContent = pr_sub["内容"].ToString();
                                            // Control type is parsed for every scanned row, so a
                                            // non-integer control-type cell throws even when the
                                            // row would not match.
                                            int iPr_pairControl = int.Parse(pr_pairControl);
                                            string pr_pairAsixNum = pr_sub["轴数"].ToString();
                                            int iPr_pairAsixNum = int.Parse(pr_pairAsixNum);

                                            // Each matching row adds its own cell and an axis with
                                            // no match adds none, so the row's cell count equals
                                            // the number of matches, not iAxisNum.
                                            if (pr_type == "8" && pr_pairName == pairName && pr_pairKey == subPairKey && pr_pairLevel == "2" && iPr_pairAsixNum ==i)
                                            {
                                                // Control type picks the cell kind: 0 adds no cell,
                                                // 1 a text cell, 2 a combo box, 3 a check box, 4 a
                                                // button; any other value also adds nothing.
                                                switch (iPr_pairControl)
                                                {
                                                    case 0:
                                                        break;
                                                    case 1:
                                                        #region
                                                        DataGridViewTextBoxCell cell1 = new DataGridViewTextBoxCell();
                                                        cell1.Value = pr_pairValue;
                                                        dr_sub.Cells.Add(cell1);
                                                        #endregion
                                                        break;
                                                    case 2:
                                                        #region
                                                        //创建combobox项
                                                        DataGridViewComboBoxCell cmbcell = new DataGridViewComboBoxCell();
                                                        // Options come from the content column split on ';'
                                                        // and are not translated here; content "A;B;C" gives
                                                        // three items A, B and C. The cell value is the
                                                        // translated config value, and a value missing from
                                                        // Items raises the grid's DataError event when the
                                                        // cell is drawn.
                                                        string[] optValue = pr_pairContent.Split(';');
                                                        cmbcell.Value = pr_pairValue;
                                                        int total = optValue.Count();
                                                        for (int n = 0; n < total; n++)
                                                        {
                                                            cmbcell.Items.Add(optValue[n]);
                                                        }
                                                        dr_sub.Cells.Add(cmbcell);
                                                        #endregion
                                                        break;
                                                    case 3:
                                                        #region
                                                        //创建checkbox项
                                                        DataGridViewCheckBoxCell chcell = new DataGridViewCheckBoxCell();
                                                        // The box is checked for any translated value other
                                                        // than exactly "0", so an empty string or "1" both
                                                        // show as checked.
                                                        chcell.Value = true;
                                                        if (pr_pairValue == "0")
                                                        {
                                                            chcell.Value = false;
                                                        }
                                                        dr_sub.Cells.Add(chcell);
                                                        #endregion
                                                        break;
                                                    case 4:
                                                        #region
                                                        //创建button项
                                                        DataGridViewButtonCell btncell = new DataGridViewButtonCell();
                                                        // The button cell is added with no text; the config
                                                        // value is not used for it.
                                                        dr_sub.Cells.Add(btncell);
                                                        #endregion
                                                        break;
                                                }
                                            }
                                        }
                                    }
                                    // The child row goes into the collapsible row's own Rows
                                    // collection rather than straight into the grid.
                                    collapseRow.Rows.Add(dr_sub);
                                }
                            }
                            // The group row is added to the grid only after all of its children
                            // are attached.
                            dgv.Rows.Add(collapseRow);
                        }

                        // Level "1" with axis "1" is a standalone item: a non-collapsing row whose
                        // per-axis cells come from level "1" rows with the same name and item.
                        if (type == "8" && pairLevel == "1" && pairAsixNum == "1")//23.06.09 #V3.0.0 only for data
                        {
                            //创建非收缩性的GridRow.
                            MyDataGridView.CollapseDataGridViewRow collapseRow = new MyDataGridView.CollapseDataGridViewRow();
                            collapseRow.IsCollapse = false;
                            DataGridViewTextBoxCell cell = new DataGridViewTextBoxCell();
                            cell.Value = pairKey;
                            Font font = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);
                            cell.Style.Font = font;
                            collapseRow.Cells.Add(cell);
                            // Only the bold label cell is read-only; the row's value cells remain
                            // editable.
                            cell.ReadOnly = true;

                            // As with the child rows, cells are appended from axis 1 to iAxisNum
                            // by rescanning the table, and the axis "1" row that created this row
                            // also supplies its first value cell.
                            for (int i = 1; i <= iAxisNum; i++)
                            {
                                foreach (DataRow pr in m_table.Rows)
                                {
                                    string subType = pr["配置类型"].ToString();
                                    string subPairName = pr["配置名称"].ToString();
                                    head = subPairName;
                                    GlobalVariables.g_LangManager.GetGridContext(head, ref head);

                                    subPairName = head;

                                    string subPairKey = pr["配置项"].ToString();
                                    head = subPairKey;
                                    GlobalVariables.g_LangManager.GetGridContext(head, ref head);

                                    subPairKey = head;

                                    string subPairLevel = pr["级别"].ToString();
                                    string subPairValue = pr["配置值"].ToString();
                                    head = subPairValue;
                                    GlobalVariables.g_LangManager.GetGridContext(head, ref head);

                                    subPairValue = head;
                                    string subPairControl = pr["控件类型"].ToString();
                                    string subPairContent = pr["内容"].ToString();
                                    int iSubPairControl = int.Parse(subPairControl);
                                    string subPairAsixNum = pr["轴数"].ToString();
                                    int iPairAsixNum = int.Parse(subPairAsixNum);

                                    // Matching here needs level "1" and the same translated item
                                    // as this row, so when i is 1 the row that started this grid
                                    // row matches itself.
                                    if (subType == "8" && subPairName == pairName && subPairKey == pairKey && subPairLevel == "1" && iPairAsixNum ==i)
                                    {
                                        switch (iSubPairControl)
                                        {
                                            case 0:
                                                break;
                                            case 1:
                                                #region
                                                DataGridViewTextBoxCell cell1 = new DataGridViewTextBoxCell();
                                                cell1.Value = subPairValue;
                                                collapseRow.Cells.Add(cell1);
                                                #endregion
                                                break;
                                            case 2:
                                                #region
                                                DataGridViewComboBoxCell cmbcell = new DataGridViewComboBoxCell();
                                                string[] optValue = subPairContent.Split(';');
                                                cmbcell.Value = subPairValue;
                                                int total = optValue.Count();
                                                for (int n = 0; n < total; n++)
                                                {
                                                    // Unlike the child-row combo boxes, each option here
                                                    // is translated before it is added, so the options
                                                    // and the translated value are in the same language.
                                                    head = optValue[n];
                                                    GlobalVariables.g_LangManager.GetGridContext(head, ref head);
                                                    optValue[n] = head;
                                                    cmbcell.Items.Add(optValue[n]);
                                                }

                                                collapseRow.Cells.Add(cmbcell);
                                                #endregion
                                                break;
                                            case 3:
                                                #region
                                                DataGridViewCheckBoxCell chcell = new DataGridViewCheckBoxCell();
                                                chcell.Value = true;
                                                if (subPairValue == "0")
                                                {
                                                    chcell.Value = false;
                                                }
                                                collapseRow.Cells.Add(chcell);
                                                #endregion
                                                break;
                                            case 4:
                                                #region
                                                DataGridViewButtonCell btncell = new DataGridViewButtonCell();
                                                collapseRow.Cells.Add(btncell);
                                                #endregion
                                                break;
                                        }
                                    }
                                }
                            }
                            // The finished standalone row goes straight into the grid, after its
                            // label and all axis cells are in place.
                            dgv.Rows.Add(collapseRow);
                        }
                    }
                }
            }
        }
        #endregion
        #region 状态监视显示
        /// <summary>
        /// 显示单轴模式状态
        /// </summary>
        /// <param name="dgv"></param>
        private void creatSingleStatusData(DataGridView dgv)
        {
            //生成数据表的头.
            int iAxisNum = 2;

            // Builds a status grid with a label column, one column per axis, and three rows for
            // position, speed and axis state. Columns are inserted at fixed positions for each
            // config type "0" row without clearing the grid's columns first; rows and binding are
            // cleared only after the columns are placed.
            string head = this.Text;
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow dr in m_table.Rows)
                {
                    string pairType = dr["配置类型"].ToString();
                    if (pairType == "0")
                    {
                        string strAsix_num = dr["轴数"].ToString();

                        // int.Parse throws on an empty or non-integer axis-count cell, ending the
                        // build before any row is added.
                        iAxisNum = int.Parse(strAsix_num);

                        // Counts below 2 are raised to 2, so the grid always has at least two axis
                        // columns once a config type "0" row exists.
                        if (iAxisNum < 2)
                        {
                            iAxisNum = 2;
                        }

                        DataGridViewTextBoxColumn column = new DataGridViewTextBoxColumn();
                        //生成第1个字段.
                        column.HeaderText = "轴信息";

                        head = column.HeaderText;
                        GlobalVariables.g_LangManager.GetGridContext(head, ref head);

                        column.HeaderText = head;
                        column.SortMode = DataGridViewColumnSortMode.NotSortable;
                        column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                        column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                        // The label column is widened by 10, from the default 100 to 110, before
                        // the remaining width is measured.
                        column.Width += 10;
                        // Remaining width is split evenly over the axis columns by integer
                        // division: a 600-pixel grid with 4 axes gives 600 - 110 - 25 = 465, then
                        // 116 pixels each, with the leftover pixel unused.
                        int nFormerWidth = dgv.Width - column.Width - 25;
                        dgv.Columns.Insert(0, column);
                        for (int i = 0; i < iAxisNum; i++)
                        {
                            column = new DataGridViewTextBoxColumn();
                            // Axis headers count from 0, so 4 axes give #0 to #3, while the
                            // parameter grid looks up axes from 1.
                            column.HeaderText = "#" + i.ToString();
                            column.Width = nFormerWidth / iAxisNum;
                            column.SortMode = DataGridViewColumnSortMode.NotSortable;
                            column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                            column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;//23.06.09 V3.0.0
                            // Inserting at i + 1 keeps the axis columns in ascending order right
                            // after the label column.
                            dgv.Columns.Insert(i + 1, column);
                        }
                    }
                }
            }

            // Rows and binding are cleared here, after the columns are built, so the three rows
            // below are the only rows in the grid.
            dgv.Rows.Clear();
            dgv.DataSource = null;

            DataGridViewRow dr1 = new DataGridViewRow();
            DataGridViewTextBoxCell cell1 = new DataGridViewTextBoxCell();
            cell1.Value = "当前位置(pulse)";

            head = cell1.Value.ToString();
            GlobalVariables.g_LangManager.GetGridContext(head, ref head);

            cell1.Value = head;

            dr1.Cells.Add(cell1);
            // Position and speed rows get one cell per axis from m_totalAxisNum, not from the
            // clamped iAxisNum used for the columns, so their cell count can differ from the
            // number of axis columns.
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                cell1 = new DataGridViewTextBoxCell();
                // Cells start as the integer 0 rather than a string.
                cell1.Value = 0;
                dr1.Cells.Add(cell1);
            }
            dgv.Rows.Add(dr1);
            DataGridViewRow dr2 = new DataGridViewRow();
            DataGridViewTextBoxCell cell2 = new DataGridViewTextBoxCell();
            cell2.Value = "当前速度(pulse/s)";

            head = cell2.Value.ToString();
            GlobalVariables.g_LangManager.GetGridContext(head, ref head);

            cell2.Value = head;

            dr2.Cells.Add(cell2);
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                cell2 = new DataGridViewTextBoxCell();
                cell2.Value = 0;
                dr2.Cells.Add(cell2);
            }
            dgv.Rows.Add(dr2);

            DataGridViewRow dr3_ = new DataGridViewRow();
            DataGridViewTextBoxCell cellasix = new DataGridViewTextBoxCell();
            cellasix.Value = "轴状态";

            head = cellasix.Value.ToString();
            GlobalVariables.g_LangManager.GetGridContext(head, ref head);

            cellasix.Value = head;

            dr3_.Cells.Add(cellasix);
            // The state row takes its count from iAxisNum, so it has exactly one cell per axis
            // column, each holding the translated text for "停止" (stop).
            for (int i = 0; i < iAxisNum; i++)
            {
                cell2 = new DataGridViewTextBoxCell();
                cell2.Value = "停止";

                head = cell2.Value.ToString();
                GlobalVariables.g_LangManager.GetGridContext(head, ref head);

                cell2.Value = head;

                dr3_.Cells.Add(cell2);
            }
            dgv.Rows.Add(dr3_);
            // Clearing the selection leaves no cell highlighted once the grid has been rebuilt.
            dgv.ClearSelection();
        }
        /// <summary>
        /// 显示多轴模式状态
        /// </summary>
        /// <param name="dgv"></param>
        private void creatMultiStatusData(DataGridView dgv)
        {
            //生成数据表的头.
            int iAxisNum = 2;

            // Builds the same layout as creatSingleStatusData: label column, one column per axis,
            // and position, speed and state rows. The only difference is that the label column is
            // widened before its sort mode and alignment are set, which ends in the same column
            // settings.
            string head = this.Text;
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow dr in m_table.Rows)
                {
                    string pairType = dr["配置类型"].ToString();
                    if (pairType == "0")
                    {
                        string strAsix_num = dr["轴数"].ToString();

                        // A non-integer or empty axis-count cell throws here, as in the other
                        // builders.
                        iAxisNum = int.Parse(strAsix_num);

                        if (iAxisNum < 2)
                        {
                            iAxisNum = 2;
                        }

                        DataGridViewTextBoxColumn column = new DataGridViewTextBoxColumn();
                        //生成第1个字段.
                        column.HeaderText = "轴信息";

                        head = column.HeaderText;
                        GlobalVariables.g_LangManager.GetGridContext(head, ref head);

                        column.HeaderText = head;
                        // The 10-pixel bump happens before nFormerWidth is computed, so the axis
                        // columns share what is left after a 110-pixel label column.
                        column.Width += 10;
                        column.SortMode = DataGridViewColumnSortMode.NotSortable;
                        column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                        column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;//23.06.09 V3.0.0
                        int nFormerWidth = dgv.Width - column.Width - 25;
                        dgv.Columns.Insert(0, column);
                        for (int i = 0; i < iAxisNum; i++)
                        {
                            column = new DataGridViewTextBoxColumn();
                            column.HeaderText = "#" + i.ToString();
                            // Integer division again: a 420-pixel grid with 2 axes leaves 420 -
                            // 110 - 25 = 285, giving each axis column 142 pixels.
                            column.Width = nFormerWidth / iAxisNum;
                            column.SortMode = DataGridViewColumnSortMode.NotSortable;
                            column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                            column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;//23.06.09 V3.0.0
                            dgv.Columns.Insert(i + 1, column);
                        }
                    }
                }
            }

            // Rows and binding are dropped only after the columns are inserted; the grid's
            // existing columns are not removed.
            dgv.Rows.Clear();
            dgv.DataSource = null;

            DataGridViewRow dr1 = new DataGridViewRow();
            DataGridViewTextBoxCell cell1 = new DataGridViewTextBoxCell();
            cell1.Value = "当前位置(pulse)";

            head = cell1.Value.ToString();
            GlobalVariables.g_LangManager.GetGridContext(head, ref head);

            cell1.Value = head;

            dr1.Cells.Add(cell1);
            // As in the single-axis view, these cells follow m_totalAxisNum while the columns
            // follow the clamped iAxisNum.
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                cell1 = new DataGridViewTextBoxCell();
                cell1.Value = 0;
                dr1.Cells.Add(cell1);
            }

            dgv.Rows.Add(dr1);
            DataGridViewRow dr2 = new DataGridViewRow();
            DataGridViewTextBoxCell cell2 = new DataGridViewTextBoxCell();
            cell2.Value = "当前速度(pulse/s)";

            head = cell2.Value.ToString();
            GlobalVariables.g_LangManager.GetGridContext(head, ref head);

            cell2.Value = head;

            dr2.Cells.Add(cell2);
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                cell2 = new DataGridViewTextBoxCell();
                cell2.Value = 0;
                dr2.Cells.Add(cell2);
            }
            dgv.Rows.Add(dr2);

            DataGridViewRow dr3_ = new DataGridViewRow();
            DataGridViewTextBoxCell cellasix = new DataGridViewTextBoxCell();
            cellasix.Value = "轴状态";

            head = cellasix.Value.ToString();
            GlobalVariables.g_LangManager.GetGridContext(head, ref head);

            cellasix.Value = head;

            dr3_.Cells.Add(cellasix);
            // One translated "停止" (stop) cell per axis column, matching the column count built
            // above.
            for (int i = 0; i < iAxisNum; i++)
            {
                cell2 = new DataGridViewTextBoxCell();
                cell2.Value = "停止";

                head = cell2.Value.ToString();
                GlobalVariables.g_LangManager.GetGridContext(head, ref head);

                cell2.Value = head;
                dr3_.Cells.Add(cell2);
            }
            dgv.Rows.Add(dr3_);
            // The rebuilt grid starts with nothing selected.
            dgv.ClearSelection();
        }
        #endregion
    }
    #endregion
}
