using System;
using System.Collections.Generic;
using System.Windows.Forms;

namespace FenroFen
{
    /// <summary>
    /// 连续运动测试页：编辑连续插补段列表（直线、圆弧、螺旋、IO 输出），
    /// 打开插补缓冲区逐段写入后启动，停止时结束插补。
    /// </summary>
    public partial class contiMoveTestControl : UserControl
    {
        public int m_cardNo;                // 卡号，-1 表示未连接
        public string m_cardType = "";      // 控制卡型号
        public int m_totalAxisNum = 2;      // 轴数

        private List<operaTypeMsg> m_operaList = new List<operaTypeMsg>();
        // 插补类型，与 typeCombo 的选项顺序一致
        private string[] m_typeNames = new string[] { "直线插补", "圆弧插补", "螺旋插补", "IO输出" };
        private CheckBox[] c_axis;

        public contiMoveTestControl()
        {
            InitializeComponent();
        }

        private void contiMoveTestControl_Load(object sender, EventArgs e)
        {
            string tmpString;
            for (int i = 0; i < m_typeNames.Length; i++)
            {
                tmpString = m_typeNames[i];
                GlobalVariables.g_LangManager.GetGridContext(tmpString, ref tmpString);
                m_typeNames[i] = tmpString;
                typeCombo.Items.Add(tmpString);
            }
            typeCombo.SelectedIndex = 0;
            // 插补轴选择，每段最多 6 个轴
            c_axis = new CheckBox[Math.Min(m_totalAxisNum, 6)];
            for (int i = 0; i < c_axis.Length; i++)
            {
                c_axis[i] = new CheckBox();
                c_axis[i].AutoSize = true;
                c_axis[i].Text = "#" + i.ToString();
                c_axis[i].Checked = i < 2;
                c_axis[i].Location = new System.Drawing.Point(15 + i * 55, 22);
                axisGroup.Controls.Add(c_axis[i]);
            }
            setString();
        }

        private void addBtn_Click(object sender, EventArgs e)
        {
            // 按所选插补类型添加一段
            operaTypeMsg msg = new operaTypeMsg();
            msg.m_name = typeCombo.Text;
            m_operaList.Add(msg);
            int index = contiDataGrid.Rows.Add();
            showRow(index, msg);
        }

        private void deleteBtn_Click(object sender, EventArgs e)
        {
            if (contiDataGrid.CurrentRow == null)
                return;
            int index = contiDataGrid.CurrentRow.Index;
            m_operaList.RemoveAt(index);
            contiDataGrid.Rows.RemoveAt(index);
        }

        private void clearBtn_Click(object sender, EventArgs e)
        {
            m_operaList.Clear();
            contiDataGrid.Rows.Clear();
        }

        /// <summary>
        /// 把一段的参数显示到表格的一行
        /// </summary>
        private void showRow(int index, operaTypeMsg msg)
        {
            DataGridViewRow row = contiDataGrid.Rows[index];
            row.Cells[0].Value = msg.m_name;
            for (int i = 0; i < 6; i++)
            {
                row.Cells[1 + i].Value = msg.axisList[i].ToString();
            }
            row.Cells[7].Value = msg.speed.ToString();
            row.Cells[8].Value = msg.acc.ToString();
            row.Cells[9].Value = msg.dec.ToString();
            row.Cells[10].Value = msg.startSpeed.ToString();
            row.Cells[11].Value = msg.stopSpeed.ToString();
            row.Cells[12].Value = msg.dir.ToString();
            row.Cells[13].Value = msg.posi_mode.ToString();
            row.Cells[14].Value = msg.lead.ToString();
            row.Cells[15].Value = msg.pin.ToString();
            row.Cells[16].Value = msg.reverseTime.ToString();
        }

        /// <summary>
        /// 表格修改后写回对应的段参数，输入不合法时提示并恢复原值
        /// </summary>
        private void contiDataGrid_CellValueChanged(object sender, DataGridViewCellEventArgs e)
        {
            // 第一列插补类型只读，添加时确定
            if (e.RowIndex < 0 || e.RowIndex >= m_operaList.Count || e.ColumnIndex == 0)
                return;
            operaTypeMsg msg = m_operaList[e.RowIndex];
            object value = contiDataGrid.Rows[e.RowIndex].Cells[e.ColumnIndex].Value;
            string text = (value == null) ? "" : value.ToString();
            try
            {
                switch (e.ColumnIndex)
                {
                    case 7: msg.speed = int.Parse(text); break;
                    case 8: msg.acc = double.Parse(text); break;
                    case 9: msg.dec = double.Parse(text); break;
                    case 10: msg.startSpeed = int.Parse(text); break;
                    case 11: msg.stopSpeed = int.Parse(text); break;
                    case 12: msg.dir = int.Parse(text); break;
                    case 13: msg.posi_mode = int.Parse(text); break;
                    case 14: msg.lead = int.Parse(text); break;
                    case 15: msg.pin = int.Parse(text); break;
                    case 16: msg.reverseTime = double.Parse(text); break;
                    default: msg.axisList[e.ColumnIndex - 1] = double.Parse(text); break;
                }
            }
            catch
            {
                String errorStr = "参数输入错误";
                String promptStr = "提示";
                GlobalVariables.g_LangManager.GetPromptContext(errorStr, ref errorStr);
                GlobalVariables.g_LangManager.GetPromptContext(promptStr, ref promptStr);
                MessageBox.Show(errorStr, promptStr);
                showRow(e.RowIndex, msg);
            }
        }

        /// <summary>
        /// 启动：打开插补缓冲区，逐段写入后启动连续插补
        /// </summary>
        private void startBtn_Click(object sender, EventArgs e)
        {
            if (m_cardNo == -1 || m_operaList.Count == 0)
                return;
            ushort cardNo = (ushort)m_cardNo;
            ushort crd = 0;
            List<ushort> axes = new List<ushort>();
            for (int i = 0; i < c_axis.Length; i++)
            {
                if (c_axis[i].Checked)
                    axes.Add((ushort)i);
            }
            // 圆弧需要两个轴，螺旋需要三个轴
            if (axes.Count < 2)
            {
                String errorStr = "该模式至少要选择两个运动轴";
                String promptStr = "提示";
                GlobalVariables.g_LangManager.GetPromptContext(errorStr, ref errorStr);
                GlobalVariables.g_LangManager.GetPromptContext(promptStr, ref promptStr);
                MessageBox.Show(errorStr, promptStr);
                return;
            }
            ushort[] axisList = axes.ToArray();

            CardFunction.m_LTDMC.conti_open_list(cardNo, crd, (ushort)axisList.Length, axisList);
            foreach (operaTypeMsg msg in m_operaList)
            {
                int type = Array.IndexOf(m_typeNames, msg.m_name);
                if (type <= 2)
                {
                    // 运动段：本段的合成速度规划
                    CardFunction.m_LTDMC.conti_set_profile(cardNo, crd, msg.startSpeed, msg.speed, msg.acc, msg.dec, msg.stopSpeed);
                }
                switch (type)
                {
                    case 0:
                        // 直线插补：参数1~n 为各插补轴终点
                        int[] pos = new int[axisList.Length];
                        for (int i = 0; i < axisList.Length; i++)
                        {
                            pos[i] = (int)msg.axisList[i];
                        }
                        CardFunction.m_LTDMC.conti_line(cardNo, crd, (ushort)axisList.Length, axisList, pos, (ushort)msg.posi_mode);
                        break;
                    case 1:
                        // 圆弧插补：前两个插补轴，参数1、2 为终点，参数3、4 为圆心
                        CardFunction.m_LTDMC.conti_arc_move_center(cardNo, crd, 2, new ushort[] { axisList[0], axisList[1] },
                            new int[] { (int)msg.axisList[0], (int)msg.axisList[1] },
                            new int[] { (int)msg.axisList[2], (int)msg.axisList[3] }, (ushort)msg.dir, (ushort)msg.posi_mode);
                        break;
                    case 2:
                        // 螺旋插补：前三个插补轴，参数1、2 为圆弧终点，参数3、4 为圆心，参数5 为第三轴终点
                        if (axisList.Length < 3)
                            break;
                        CardFunction.m_LTDMC.conti_helix_move_center(cardNo, crd, 3, new ushort[] { axisList[0], axisList[1], axisList[2] },
                            new int[] { (int)msg.axisList[0], (int)msg.axisList[1], (int)msg.axisList[4] },
                            new int[] { (int)msg.axisList[2], (int)msg.axisList[3] }, (ushort)msg.dir, msg.lead, (ushort)msg.posi_mode);
                        break;
                    case 3:
                        // IO输出：输出口、电平（方向列）、反转时间
                        CardFunction.m_LTDMC.conti_write_outbit(cardNo, crd, (ushort)msg.pin, (ushort)msg.dir, msg.reverseTime);
                        break;
                }
            }
            CardFunction.m_LTDMC.conti_start_list(cardNo, crd);
            CardFunction.m_LTDMC.conti_close_list(cardNo, crd);
        }

        private void stopBtn_Click(object sender, EventArgs e)
        {
            if (m_cardNo == -1)
                return;
            // 减速停止
            CardFunction.m_LTDMC.conti_stop_list((ushort)m_cardNo, 0, 0);
        }

        private void setString()
        {
            string tmpString;
            foreach (DataGridViewColumn column in contiDataGrid.Columns)
            {
                tmpString = column.HeaderText;
                GlobalVariables.g_LangManager.GetGridContext(tmpString, ref tmpString);
                column.HeaderText = tmpString;
            }
            foreach (Control c in this.Controls)
            {
                if (c is DataGridView || c is ComboBox)
                    continue;
                tmpString = c.Text;
                GlobalVariables.g_LangManager.GetControlContext(tmpString, ref tmpString);
                c.Text = tmpString;
                foreach (Control cc in c.Controls)
                {
                    if (cc is CheckBox)
                        continue;
                    tmpString = cc.Text;
                    GlobalVariables.g_LangManager.GetControlContext(tmpString, ref tmpString);
                    cc.Text = tmpString;
                }
            }
        }
    }
}
