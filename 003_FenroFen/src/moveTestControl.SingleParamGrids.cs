/*
 * Builds two parameter grids from the rows of the shared DataTable m_table, and handles the button
 * that starts a single-axis test. Both grid builders first make columns from rows whose 配置类型 is
 * "0", which also fixes the axis count. A second pass turns level-1 rows of one 配置类型 into grid
 * rows and fills one cell per axis from matching rows. Names, keys, values and choice lists go
 * through GlobalVariables.g_LangManager.GetGridContext before they are shown or compared. The
 * click handler reads the axis choices, calls TestStartSingle, may start a sampling thread and
 * opens the ticked scope windows, using global flags so that each window opens once.
 */
using System;
using System.Linq;
using System.Threading;
using System.Windows.Forms;
using System.Data;
using System.Drawing;
using System.Drawing.Drawing2D;
using MyDataGridView;

namespace FenroFen
{
    public partial class moveTestControl : UserControl
    {
        // 功能： 绘制一个表格，并显示数据
        // 参数： dgv = “要绘制的数据表格”
        // 返回： void
        // configType = 配置类型 ("5" 单轴运动, "7" 多轴运动)
        private void creatSingleDataLeft(DataGridView dgv, string configType = "5")
        {
            // 先删除以前的所有数据
            dgv.Columns.Clear();
            // Rows and any bound source are dropped after the columns, so each call rebuilds the
            // grid from nothing and leaves no old rows or columns behind.
            dgv.Rows.Clear();
            // A grid that is bound to a data source rejects Rows.Add, and every row below is added
            // by hand.
            dgv.DataSource = null;
            //根据配置文件中的轴数动态增加表格列数
            string str = this.Text;
            // The count stays at 2 when no row has 配置类型 "0". It also sets how many value cells
            // each data row below collects.
            int totalAxisNum = 2; //轴数初始化值为2
            //先创建一行首列为参数项
            //datagridview控件列数表头设置
            if (m_table.Rows.Count > 0)
            {
                // This first pass only makes columns. Each row with 配置类型 "0" gives an axis count
                // and inserts a full set of header columns, and the count from the last such row
                // is the one the later loops use.
                foreach (DataRow row in m_table.Rows)
                {
                    string forwhichType = row["配置类型"].ToString();
                    if (forwhichType == "0")      //for轿厢左面板
                    {
                        string strAxis = row["轴数"].ToString();
                        // int.Parse throws FormatException when 轴数 is empty or not a whole number.
                        totalAxisNum = int.Parse(strAxis);
                        if (totalAxisNum < 2)
                        {
                            // A 轴数 of "0" or "1" is raised to 2, so that row still gives the two
                            // columns "#0" and "#1".
                            totalAxisNum = 2;
                        }
                        DataGridViewColumn column = new DataGridViewTextBoxColumn();
                        column.HeaderText = "参数项";
                        str = column.HeaderText;
                        // The text to translate goes in through str and the result is read back
                        // from the same variable. The same assign, call and read-back steps repeat
                        // for every shown string below.
                        GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                        column.HeaderText = str;
                        // A frozen label column stays in view while the user scrolls sideways
                        // through many axis columns.
                        column.Frozen = true;
                        column.SortMode = DataGridViewColumnSortMode.NotSortable; //禁用单元格排序
                        column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter; //列表头文本居中
                        column.DefaultCellStyle.BackColor = Color.LightGray; //列背景色
                        // The width is read before the column is inserted, so it is a new column's
                        // default of 100 pixels. For a grid 500 pixels wide, 500 - 100 - 25 = 375
                        // pixels are left for the axis columns.
                        int width = dgv.Width - column.Width - 25;

                        // The label column sits at index 0, and the axis columns take indexes 1 to
                        // totalAxisNum. Each row below appends its cells in that same order.
                        dgv.Columns.Insert(0, column); //插入参数项后先插入一列纯参数项结果列
                        //继续为剩余表格添加列
                        for (int i = 0; i < totalAxisNum; i++)  //首列已经为参数项，剩余轴数给总轴数
                        {
                            column = new DataGridViewTextBoxColumn(); //创建一个新的Column
                            // Headers count from zero, while the 轴数 values matched later count
                            // from 1, so table axis 1 fills column "#0".
                            column.HeaderText = "#" + i.ToString();
                            // This is integer division, so 375 / 3 gives 125 pixels each. With 10
                            // axes, 375 / 10 = 37, and the floor below raises it to 50, so the
                            // columns together are wider than the computed space.
                            column.Width = width / totalAxisNum; 
                            if (column.Width < 50 )
                            {
                                column.Width = 50;
                            }
                            column.SortMode = DataGridViewColumnSortMode.NotSortable; //禁用单元格排序
                            column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter; //列表头文本居中
                            // Inserting at i + 1 keeps the axis columns in rising order after the
                            // label column.
                            dgv.Columns.Insert(i + 1, column); //插入
                        }
                    }
                }
            }

            // The second pass builds the rows, and the row list is emptied again so that only rows
            // made below are shown.
            dgv.Rows.Clear();
            dgv.DataSource = null;

            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    // The name and key are translated before any comparison, so parent, child and
                    // value rows are matched on translated text. Two raw names that translate to
                    // the same text are treated as one group.
                    string forwhichType = row["配置类型"].ToString();        //轿厢or门，判断是否本函数要读写内容
                    String controlName = row["配置名称"].ToString();
                    str = controlName;
                    GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                    controlName = str;

                    String controlKey = row["配置项"].ToString();
                    str = controlKey;
                    GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                    controlKey = str;

                    String level = row["级别"].ToString();

                    String controlValue = row["配置值"].ToString();
                    String controlType = row["控件类型"].ToString();

                    // A level-1 row whose 轴数 is exactly the string "0" becomes a group row, and
                    // its child rows come from level-2 entries. The check is on the raw string, so
                    // "00" or " 0" does not match.
                    if (forwhichType == configType && level == "1" && row["轴数"].ToString() == "0") //轿厢一级；
                    {
                        //创建第一列 - “参数项”
                        CollapseDataGridViewRow firstRow = new CollapseDataGridViewRow();                       //创建一个表格行对象"firstRow"
                        // The group rows and the flat rows below differ in this grey background,
                        // in the IsCollapse flag, and in whether the whole row or only its label
                        // cell is read-only.
                        firstRow.DefaultCellStyle.BackColor = Color.LightGray;                           //灰色
                        firstRow.IsCollapse = true;                        //是否折叠
                        DataGridViewTextBoxCell firstCell = new DataGridViewTextBoxCell();              //创建一个单元表格"首行级别1的字符表格"
                        firstCell.Value = controlKey;                                                   //将第一个表格数值定为配置项的值
                        // A new bold Font is made from the grid's default cell font for each
                        // label. Only the style changes, and the family and size are kept.
                        System.Drawing.Font font = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);
                        firstCell.Style.Font = font;                                                    //字体加粗
                        firstRow.Cells.Add(firstCell);
                        // The whole group row is locked, while flat rows lock only their label
                        // cell.
                        firstRow.ReadOnly = true;



                        //先创建子一级菜单的参数项
                        //创建子表格行"secondRow"
                        foreach (DataRow row2 in m_table.Rows) 
                        {
                            string forwhichType2 = row2["配置类型"].ToString();        //轿厢or门，判断是否本函数要读写内容
                            String controlName2 = row2["配置名称"].ToString();
                            str = controlName2;
                            GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                            controlName2 = str;

                            String controlKey2 = row2["配置项"].ToString();
                            str = controlKey2;
                            GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                            controlKey2 = str;

                            String level2 = row2["级别"].ToString();

                            String controlValue2 = row2["配置值"].ToString();
                            String controlType2 = row2["控件类型"].ToString();
                            String axisNum2 = row2["轴数"].ToString();
                            // int.Parse runs on every scanned row, so a non-numeric 轴数 anywhere in
                            // the table throws, not only in rows that match.
                            int nAxisNum2 = int.Parse(axisNum2);
                            if (forwhichType2 == configType && controlName2 == controlName && level2 == "2" && axisNum2 == "1")  //轿厢  且 属于当前子菜单
                            {
                                DataGridViewRow secondRow = new DataGridViewRow();       //大框内 中框

                                // The child's label cell comes first and one value cell per axis
                                // follows, matching the label column and "#0" to "#N-1".
                                DataGridViewTextBoxCell secondCell = new DataGridViewTextBoxCell();    //创建一个字符表格控件列表头 为控制项值
                                secondCell.Value = controlKey2;
                                secondRow.Cells.Add(secondCell);
                                // Only the label is locked, so the value cells of the child row
                                // stay editable.
                                secondCell.ReadOnly = true;


                        //再往子表格行插入数据
                                for (int i = 1; i <= totalAxisNum; i++)
                                {
                                    // Each scan reads and translates every table row. With 3
                                    // children, 2 axes and 100 rows, one group costs 3 × 2 × 100 =
                                    // 600 row reads.
                                    foreach (DataRow row3 in m_table.Rows)
                                    {
                                        String forwhichType3 = row3["配置类型"].ToString();        //轿厢or门，判断是否本函数要读写内容
                                        String controlName3 = row3["配置名称"].ToString();
                                        str = controlName3;
                                        GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                                        controlName3 = str;
                                        String controlKey3 = row3["配置项"].ToString();
                                        str = controlKey3;
                                        GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                                        controlKey3 = str;
                                        String level3 = row3["级别"].ToString();
                                        String controlValue3 = row3["配置值"].ToString();
                                        str = controlValue3;
                                        GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                                        // The value is translated too, so the check box test below
                                        // compares the translated text with "0".
                                        controlValue3 = str;
                                        String controlType3 = row3["控件类型"].ToString();
                                        String content3 = row3["内容"].ToString();

                                        // 控件类型 is parsed for every scanned row before the filter,
                                        // so a non-numeric entry in any row throws.
                                        int intControlType = int.Parse(controlType3);
                                        String axisNum3 = row3["轴数"].ToString();
                                        int nAxisNum3 = int.Parse(axisNum3);
                                        if (forwhichType3 == configType && controlName3 == controlName && controlKey3 == controlKey2 && level3 == "2" && nAxisNum3 == i)
                                        {
                                            // 控件类型 picks the cell: 1 gives text, 2 a drop-down, 3
                                            // a check box and 4 a button. A 0, or any other
                                            // number, adds no cell for that axis.
                                            switch (intControlType)
                                            {
                                                case 0:
                                                    break;
                                                case 1:
                                                    {
                                                        DataGridViewTextBoxCell inputCell = new DataGridViewTextBoxCell();
                                                        // The translated 配置值 is shown as it is, and nothing
                                                        // here checks that it is numeric.
                                                        inputCell.Value = controlValue3;
                                                        secondRow.Cells.Add(inputCell);
                                                    }
                                                    break;
                                                case 2:
                                                    {
                                                        DataGridViewComboBoxCell comboBox = new DataGridViewComboBoxCell();
                                                        // 内容 is split on ';' into choices, so "A;B;C" gives
                                                        // three items. A trailing ';' gives an empty last
                                                        // item, which is added as well.
                                                        string[] stringSplit = content3.Split(new Char[] { ';' });
                                                        // The value is set before the items exist, but when
                                                        // the cell is shown its value must equal one of the
                                                        // translated choices, or the grid raises its
                                                        // DataError event.
                                                        comboBox.Value = controlValue3;             // 设定默认值
                                                        // 由于 ComboBox 空间，我们必须先送数据
                                                        for (int j = 0, count = stringSplit.Count<string>(); j < count; j++)
                                                        {
                                                            str = stringSplit[j];                   //选择框内容
                                                            GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                                                            stringSplit[j] = str;
                                                            comboBox.Items.Add(stringSplit[j]);
                                                        }
                                                        secondRow.Cells.Add(comboBox);
                                                    }
                                                    break;
                                                case 3:
                                                    {
                                                        DataGridViewCheckBoxCell checkCell = new DataGridViewCheckBoxCell();
                                                        // Any value other than exactly "0", including an
                                                        // empty string, shows as checked.
                                                        checkCell.Value = true;
                                                        if (controlValue3 == "0")
                                                        {
                                                            checkCell.Value = false;
                                                        }
                                                        secondRow.Cells.Add(checkCell);
                                                        break;
                                                    }
                                                case 4:
                                                    {
                                                        // The button cell gets no text or value here.
                                                        DataGridViewButtonCell buttonCell = new DataGridViewButtonCell();
                                                        secondRow.Cells.Add(buttonCell);
                                                        break;
                                                    }
                                            }
                                        }
                                    }
                                }
                                // The child goes into the group row's own Rows collection, not
                                // into dgv. Only the group row itself is added to the grid.
                                firstRow.Rows.Add(secondRow);

                            }
                        }
                        
                        

                        // Group rows reach the grid in the table order of their level-1 rows,
                        // after all their children have been gathered.
                        dgv.Rows.Add(firstRow);
                    }

                    

                    // A level-1 row with 轴数 "1" becomes a flat row that carries its own values and
                    // has no children.
                    if (forwhichType == configType && level == "1" && row["轴数"].ToString() == "1") //轿厢一级；
                    {
                        CollapseDataGridViewRow firstRow = new CollapseDataGridViewRow();                       //创建一个表格行对象"firstRow"
                        firstRow.IsCollapse = false;                        //是否折叠
                        DataGridViewTextBoxCell firstCell = new DataGridViewTextBoxCell();              //创建一个单元表格"首行级别1的字符表格"
                        firstCell.Value = controlKey;                                                   //将第一个表格数值定为配置项的值
                        System.Drawing.Font font = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);
                        firstCell.Style.Font = font;                                                    //字体加粗
                        firstRow.Cells.Add(firstCell);
                        // Unlike a group row, only the label cell is locked, so the value cells
                        // can be edited.
                        firstCell.ReadOnly = true;


                        // The values come from level-1 rows with the same type, translated name
                        // and key whose 轴数 equals i. The outer row matches itself when i is 1 and
                        // fills "#0", and a row with 轴数 "2" fills "#1". The same one-row-per-axis
                        // rule keeps the cells lined up.
                        for (int i = 1; i <= totalAxisNum; i++)
                        {
                            foreach (DataRow row2 in m_table.Rows)
                            {
                                String forwhichType2 = row2["配置类型"].ToString();        //轿厢or门，判断是否本函数要读写内容
                                String controlName2 = row2["配置名称"].ToString();
                                str = controlName2;
                                GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                                controlName2 = str;
                                String controlKey2 = row2["配置项"].ToString();
                                str = controlKey2;
                                GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                                controlKey2 = str;
                                String level2 = row2["级别"].ToString();
                                String controlValue2 = row2["配置值"].ToString();
                                str = controlValue2;
                                GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                                controlValue2 = str;
                                String controlType2 = row2["控件类型"].ToString();
                                String content2 = row2["内容"].ToString();
                                // This parse also runs before the filter, so every row in the
                                // table needs a numeric 控件类型.
                                int intControlType = int.Parse(controlType2);
                                String axisNum2 = row2["轴数"].ToString();
                                int nAxisNum2 = int.Parse(axisNum2);
                                // Unlike child value rows, the match here is on 级别 "1" and on the
                                // outer row's own key.
                                if (forwhichType2 == configType && controlName2 == controlName && controlKey2 == controlKey && level2 == "1" && nAxisNum2 == i)
                                {
                                    switch (intControlType)
                                    {
                                        case 0:
                                            break;
                                        case 1:
                                            {
                                                DataGridViewTextBoxCell inputCell = new DataGridViewTextBoxCell();
                                                inputCell.Value = controlValue2;
                                                firstRow.Cells.Add(inputCell);
                                                break;
                                            }
                                        case 2:
                                            {
                                                DataGridViewComboBoxCell comboBox = new DataGridViewComboBoxCell();
                                                string[] stringSplit = content2.Split(new Char[] { ';' });
                                                // As in the child rows, the translated 配置值 must be
                                                // one of the translated choices when the cell is
                                                // shown.
                                                comboBox.Value = controlValue2;             // 设定默认值
                                                                                            // 由于 ComboBox 空间，我们必须先送数据
                                                for (int j = 0, count = stringSplit.Count<string>(); j < count; j++)
                                                {
                                                    str = stringSplit[j];                   //选择框内容
                                                    GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                                                    stringSplit[j] = str;
                                                    comboBox.Items.Add(stringSplit[j]);
                                                }
                                                firstRow.Cells.Add(comboBox);
                                                break;
                                            }
                                        case 3:
                                            {
                                                DataGridViewCheckBoxCell checkCell = new DataGridViewCheckBoxCell();
                                                checkCell.Value = true;
                                                // Only an exact "0" after translation leaves the box
                                                // unchecked.
                                                if (controlValue2 == "0")
                                                {
                                                    checkCell.Value = false;
                                                }
                                                firstRow.Cells.Add(checkCell);
                                                break;
                                            }
                                        case 4:
                                            {
                                                DataGridViewButtonCell buttonCell = new DataGridViewButtonCell();
                                                firstRow.Cells.Add(buttonCell);
                                                break;
                                            }

                                    }

                                }
                            }
                        }

                        // The flat row goes straight into dgv with the label and one cell per
                        // matched axis value.
                        dgv.Rows.Add(firstRow);
                    }   
                }
            }
            
        }
        // 功能： 绘制一个表格，并显示数据
        // 参数： dgv = “要绘制的数据表格”
        // 返回： void
        private void creatSingleDataRight(DataGridView dgv)
        {
            //根据配置文件中的轴数动态增加表格列数
            int totalAxisNum = 2; //轴数初始化值为2
            // The grid is built the same way as in creatSingleDataLeft, but rows use the fixed
            // 配置类型 "6" and there is one wide value column instead of one per axis. The axis count
            // from type "0" rows still sets how many value cells each row collects.
            string str = m_headText;
            //先创建一行首列为参数项
            //datagridview控件列数表头设置
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string forwhichType = row["配置类型"].ToString();
                    if (forwhichType == "0")      //for轿厢右面板，也就是门
                    {
                        string strAxis = row["轴数"].ToString();
                        // As in creatSingleDataLeft, a non-numeric 轴数 throws, and a count below 2
                        // is raised to 2.
                        totalAxisNum = int.Parse(strAxis);
                        if (totalAxisNum < 2)
                        {
                            totalAxisNum = 2;
                        }
                        DataGridViewColumn column = new DataGridViewTextBoxColumn();
                        column.HeaderText = "参数项";
                        str = column.HeaderText;
                        GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                        column.HeaderText = str;
                        column.Frozen = true;
                        column.SortMode = DataGridViewColumnSortMode.NotSortable; //禁用单元格排序
                        column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter; //列表头文本居中
                        column.DefaultCellStyle.BackColor = Color.LightGray; //列背景色
                        // The label column's default 100-pixel width is subtracted before it is
                        // inserted, so a 500-pixel grid leaves 375 pixels.
                        int width = dgv.Width - column.Width - 25;

                        dgv.Columns.Insert(0, column); //插入参数项后先插入一列纯参数项结果列

                        //继续为剩余表格添加列
                        column = new DataGridViewTextBoxColumn(); //创建一个新的Column
                        // A single value column with a blank header takes all the remaining width,
                        // for example 375 pixels.
                        column.HeaderText = "";
                        column.Width = width;
                        column.SortMode = DataGridViewColumnSortMode.NotSortable; //禁用单元格排序
                        column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter; //列表头文本居中
                        // This grid has two columns per type "0" row: the label and one value
                        // column.
                        dgv.Columns.Insert(1, column); //插入
                    }
                }
            }
            // Rows and any data source are cleared before the row pass, so that rows can be added
            // by hand.
            dgv.Rows.Clear();
            dgv.DataSource = null;

            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    string forwhichType = row["配置类型"].ToString();        //轿厢or门，判断是否本函数要读写内容
                    String controlName = row["配置名称"].ToString();
                    str = controlName;
                    GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                    controlName = str;

                    String controlKey = row["配置项"].ToString();
                    str = controlKey;
                    GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                    controlKey = str;

                    String level = row["级别"].ToString();

                    String controlValue = row["配置值"].ToString();
                    String controlType = row["控件类型"].ToString();


                    // 配置类型 is fixed at "6" here instead of coming from a parameter, and 轴数 "0"
                    // marks a group row, as in the left grid.
                    if (forwhichType == "6" && level == "1" && row["轴数"].ToString() == "0") //门一级；  门停靠设置
                    {
                        //创建第一列 - “参数项”
                        CollapseDataGridViewRow firstRow = new CollapseDataGridViewRow();                       //创建一个表格行对象"firstRow"
                        firstRow.DefaultCellStyle.BackColor = Color.LightGray;                           //灰色
                        firstRow.IsCollapse = true;                        //是否折叠
                        DataGridViewTextBoxCell firstCell = new DataGridViewTextBoxCell();              //创建一个单元表格"首行级别1的字符表格"
                        firstCell.Value = controlKey;                                                   //将第一个表格数值定为配置项的值
                        System.Drawing.Font font = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);
                        firstCell.Style.Font = font;                                                    //字体加粗
                        firstRow.Cells.Add(firstCell);
                        // The whole group row is made read-only.
                        firstRow.ReadOnly = true;



                        //先创建子一级菜单的参数项
                        //创建子表格行"secondRow"
                        foreach (DataRow row2 in m_table.Rows)
                        {
                            string forwhichType2 = row2["配置类型"].ToString();        //轿厢or门，判断是否本函数要读写内容
                            String controlName2 = row2["配置名称"].ToString();
                            str = controlName2;
                            GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                            controlName2 = str;

                            String controlKey2 = row2["配置项"].ToString();
                            str = controlKey2;
                            GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                            controlKey2 = str;

                            String level2 = row2["级别"].ToString();

                            String controlValue2 = row2["配置值"].ToString();
                            String controlType2 = row2["控件类型"].ToString();
                            String axisNum2 = row2["轴数"].ToString();
                            int nAxisNum2 = int.Parse(axisNum2);
                            // Children are level-2 rows of type "6" with the same translated name
                            // and 轴数 exactly "1". Each one adds one child row.
                            if (forwhichType2 == "6" && controlName2 == controlName && level2 == "2" && axisNum2 == "1")  //门  且 属于当前子菜单
                            {
                                DataGridViewRow secondRow = new DataGridViewRow();       //大框内 中框

                                DataGridViewTextBoxCell secondCell = new DataGridViewTextBoxCell();    //创建一个字符表格控件列表头 为控制项值
                                secondCell.Value = controlKey2;
                                secondRow.Cells.Add(secondCell);
                                // Only the child's label is locked.
                                secondCell.ReadOnly = true;


                                //再往子表格行插入数据
                                for (int i = 1; i <= totalAxisNum; i++)
                                {
                                    foreach (DataRow row3 in m_table.Rows)
                                    {
                                        String forwhichType3 = row3["配置类型"].ToString();        //轿厢or门，判断是否本函数要读写内容
                                        String controlName3 = row3["配置名称"].ToString();
                                        str = controlName3;
                                        GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                                        controlName3 = str;
                                        String controlKey3 = row3["配置项"].ToString();
                                        str = controlKey3;
                                        GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                                        controlKey3 = str;
                                        String level3 = row3["级别"].ToString();
                                        String controlValue3 = row3["配置值"].ToString();
                                        str = controlValue3;
                                        GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                                        controlValue3 = str;
                                        String controlType3 = row3["控件类型"].ToString();
                                        String content3 = row3["内容"].ToString();

                                        // Parsing here runs for every row in the table, so a
                                        // non-numeric 控件类型 anywhere throws.
                                        int intControlType = int.Parse(controlType3);
                                        String axisNum3 = row3["轴数"].ToString();
                                        int nAxisNum3 = int.Parse(axisNum3);
                                        // A value row must share the type, the translated name and
                                        // the child key, be at 级别 "2", and have 轴数 equal to the
                                        // current axis.
                                        if (forwhichType3 == "6" && controlName3 == controlName && controlKey3 == controlKey2 && level3 == "2" && nAxisNum3 == i)
                                        {
                                            // The cell kinds are the same as in
                                            // creatSingleDataLeft, and type 0 or an unknown number
                                            // adds no cell.
                                            switch (intControlType)
                                            {
                                                case 0:
                                                    break;
                                                case 1:
                                                    {
                                                        DataGridViewTextBoxCell inputCell = new DataGridViewTextBoxCell();
                                                        inputCell.Value = controlValue3;
                                                        secondRow.Cells.Add(inputCell);
                                                    }
                                                    break;
                                                case 2:
                                                    {
                                                        DataGridViewComboBoxCell comboBox = new DataGridViewComboBoxCell();
                                                        // Choices come from 内容 split on ';', and each one is
                                                        // translated before it is added.
                                                        string[] stringSplit = content3.Split(new Char[] { ';' });
                                                        comboBox.Value = controlValue3;             // 设定默认值
                                                                                                    // 由于 ComboBox 空间，我们必须先送数据
                                                        for (int j = 0, count = stringSplit.Count<string>(); j < count; j++)
                                                        {
                                                            str = stringSplit[j];                   //选择框内容
                                                            GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                                                            stringSplit[j] = str;
                                                            comboBox.Items.Add(stringSplit[j]);
                                                        }
                                                        secondRow.Cells.Add(comboBox);
                                                    }
                                                    break;
                                                case 3:
                                                    {
                                                        DataGridViewCheckBoxCell checkCell = new DataGridViewCheckBoxCell();
                                                        checkCell.Value = true;
                                                        // The box is unchecked only when the translated
                                                        // value is exactly "0".
                                                        if (controlValue3 == "0")
                                                        {
                                                            checkCell.Value = false;
                                                        }
                                                        secondRow.Cells.Add(checkCell);
                                                        break;
                                                    }
                                                case 4:
                                                    {
                                                        DataGridViewButtonCell buttonCell = new DataGridViewButtonCell();
                                                        secondRow.Cells.Add(buttonCell);
                                                        break;
                                                    }
                                            }
                                        }
                                    }
                                }
                                // The child row is stored under the group row, not in dgv.
                                firstRow.Rows.Add(secondRow);

                            }

                        }



                        // The group row is added once all its children have been collected.
                        dgv.Rows.Add(firstRow);
                    }



                    // A flat row of type "6" takes its values from level-1 rows with the same key.
                    if (forwhichType == "6" && level == "1" && row["轴数"].ToString() == "1") //门一级；
                    {
                        CollapseDataGridViewRow firstRow = new CollapseDataGridViewRow();                       //创建一个表格行对象"firstRow"
                        firstRow.IsCollapse = false;                        //是否折叠
                        DataGridViewTextBoxCell firstCell = new DataGridViewTextBoxCell();              //创建一个单元表格"首行级别1的字符表格"
                        firstCell.Value = controlKey;                                                   //将第一个表格数值定为配置项的值
                        System.Drawing.Font font = new Font(dgv.DefaultCellStyle.Font, dgv.DefaultCellStyle.Font.Style | FontStyle.Bold);
                        firstCell.Style.Font = font;                                                    //字体加粗
                        firstRow.Cells.Add(firstCell);

                        firstCell.ReadOnly = true;

                        // The outer row matches itself for axis 1, and rows with 轴数 2 and up fill
                        // the later cells.
                        for (int i = 1; i <= totalAxisNum; i++)
                        {
                            foreach (DataRow row2 in m_table.Rows)
                            {
                                String forwhichType2 = row2["配置类型"].ToString();        //轿厢or门，判断是否本函数要读写内容
                                String controlName2 = row2["配置名称"].ToString();
                                str = controlName2;
                                GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                                controlName2 = str;
                                String controlKey2 = row2["配置项"].ToString();
                                str = controlKey2;
                                GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                                controlKey2 = str;
                                String level2 = row2["级别"].ToString();
                                String controlValue2 = row2["配置值"].ToString();
                                str = controlValue2;
                                GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                                controlValue2 = str;
                                String controlType2 = row2["控件类型"].ToString();
                                String content2 = row2["内容"].ToString();
                                int intControlType = int.Parse(controlType2);
                                String axisNum2 = row2["轴数"].ToString();
                                int nAxisNum2 = int.Parse(axisNum2);
                                // The match needs the type, the translated name, the key and 级别
                                // "1" to be the same, and 轴数 to equal i.
                                if (forwhichType2 == "6" && controlName2 == controlName && controlKey2 == controlKey && level2 == "1" && nAxisNum2 == i)
                                {
                                    switch (intControlType)
                                    {
                                        case 0:
                                            break;
                                        case 1:
                                            {
                                                DataGridViewTextBoxCell inputCell = new DataGridViewTextBoxCell();
                                                inputCell.Value = controlValue2;
                                                firstRow.Cells.Add(inputCell);
                                                break;
                                            }
                                        case 2:
                                            {
                                                DataGridViewComboBoxCell comboBox = new DataGridViewComboBoxCell();
                                                string[] stringSplit = content2.Split(new Char[] { ';' });
                                                comboBox.Value = controlValue2;             // 设定默认值
                                                // 由于 ComboBox 空间，我们必须先送数据
                                                for (int j = 0, count = stringSplit.Count<string>(); j < count; j++)
                                                {
                                                    str = stringSplit[j];                   //选择框内容
                                                    GlobalVariables.g_LangManager.GetGridContext(str, ref str);
                                                    stringSplit[j] = str;
                                                    comboBox.Items.Add(stringSplit[j]);
                                                }
                                                firstRow.Cells.Add(comboBox);
                                                break;
                                            }
                                        case 3:
                                            {
                                                DataGridViewCheckBoxCell checkCell = new DataGridViewCheckBoxCell();
                                                checkCell.Value = true;
                                                // Any value other than "0" is shown as checked.
                                                if (controlValue2 == "0")
                                                {
                                                    checkCell.Value = false;
                                                }
                                                firstRow.Cells.Add(checkCell);
                                                break;
                                            }
                                        case 4:
                                            {
                                                DataGridViewButtonCell buttonCell = new DataGridViewButtonCell();
                                                firstRow.Cells.Add(buttonCell);
                                                break;
                                            }
                                    }
                                }
                            }
                        }

                        // The flat row goes straight into the grid.
                        dgv.Rows.Add(firstRow);
                    }
                }
            }
        }


        /// <summary>
        /// A click records which axes are chosen, calls TestStartSingle, starts the sampling thread
        /// if none is marked running, and opens each scope window whose check box is ticked.
        /// </summary>
        private void testBtn_Click(object sender, EventArgs e)
        {
            int i = 0;
            int cmdNum = 0;
            // The 32 slots are indexed by axis minus 1, so an m_totalAxisNum above 32 throws
            // IndexOutOfRangeException.
            int[] arAxisChoose = new int[32];
            // Axes count from 1 here, the same as the 轴数 values in the table.
            for (i = 1; i <= m_totalAxisNum; i++)
            {
                // An empty table leaves every slot at 0 and cmdNum at 0.
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow row in m_table.Rows)
                    {
                        string forwhichType = row["配置类型"].ToString();
                        string controlKey = row["配置项"].ToString();
                        String axisNum = row["轴数"].ToString();
                        String controlValue = row["配置值"].ToString();
                        // Every row's 轴数 is parsed, so a non-numeric value in any row throws.
                        int intAxis = int.Parse(axisNum); //将i送给索引轴数找到对应轴数需要配置的数值
                        // The raw, untranslated key is compared here, unlike in the grid builders,
                        // so the table must hold exactly this text.
                        if (forwhichType == "5" && controlKey == "运动轴选择" && intAxis == i)
                        {
                            // With axes 1 and 3 set to "1", the slots start {1, 0, 1, ...} and
                            // cmdNum ends at 2.
                            if (controlValue == "1")
                            {
                                arAxisChoose[i - 1] = 1;
                                cmdNum++;
                            }
                            // A value other than "0" or "1" leaves the slot at its default of 0
                            // and is not counted.
                            if (controlValue == "0")
                            {
                                arAxisChoose[i - 1] = 0;
                            }
                        }
                    }
                }

            }


            // TestStartSingle is called on every click, whatever the sampling state.
            TestStartSingle();
            

            if (!m_bSampling) 
            {
                // The flag is set before the thread is created, so a second click while it stays
                // true starts no second thread.
                m_bSampling = true;

                // ResetArray runs before the thread starts, so the reset cannot overlap the new
                // thread's work.
                ResetArray();
                // The myThread field is replaced, so it refers only to the thread started last.
                myThread = new Thread(new ThreadStart(Sampling));        //启动数据采集线程
                myThread.Priority = ThreadPriority.Highest;                 //分配最高优先级
                myThread.Start();
            }


            
           // Each scope window has a global flag shared across the program. A window is created
           // only while its flag is false, and the flag is then set so later clicks do not open
           // another.
           if (STcheckBox1.Checked)
            {
                if (!GlobalVariables.m_STcope)
                {
                    // m_moveType 0 and the current axis count are passed before Show, and the four
                    // windows sit in a 2 × 2 layout at x 50 or 240 and y 30 or 230.
                    stscope = new scopeST();
                    stscope.m_moveType = 0;
                    stscope.m_totalAxisNum = m_totalAxisNum;
                    stscope.Location = new Point(50, 30);
                    stscope.Show();
                }
                // The flag is set to true even when it already was.
                GlobalVariables.m_STcope = true;
            }

            if (PTcheckBox1.Checked)
            {
                if (!GlobalVariables.m_PTcope)
                {
                    // This is the top-right window, at x 240 and y 30.
                    ptscope = new scopePT();
                    ptscope.m_moveType = 0;
                    ptscope.m_totalAxisNum = m_totalAxisNum;
                    ptscope.Location = new Point(240, 30);
                    ptscope.Show();
                }
                GlobalVariables.m_PTcope = true;
            }

            if (ATcheckBox1.Checked)
            {
                if (!GlobalVariables.m_ATcope)
                {
                    // This is the bottom-left window, at x 50 and y 230.
                    atscope = new scopeAT();
                    atscope.Location = new Point(50, 230);
                    atscope.m_moveType = 0;
                    atscope.m_totalAxisNum = m_totalAxisNum;
                    atscope.Show();
                }
                GlobalVariables.m_ATcope = true;
            }

            if (XYcheckBox1.Checked)
            {
                if (!GlobalVariables.m_XYcope)
                {
                    // This is the bottom-right window, at x 240 and y 230.
                    xyscope = new scopeXY();
                    xyscope.Location = new Point(240, 230);
                    xyscope.m_moveType = 0;
                    xyscope.m_totalAxisNum = m_totalAxisNum;
                    xyscope.Show();
                }
                // Once set, the flag keeps later clicks from opening another XY window.
                GlobalVariables.m_XYcope = true;
            }

        }

    }
}
