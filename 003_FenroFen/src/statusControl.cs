using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace FenroFen
{
    /// <summary>
    /// 运动状态页：按轴显示指令位置、编码器位置、当前速度、运动状态和轴 IO 信号，定时从控制卡刷新。
    /// </summary>
    public partial class statusControl : UserControl
    {
        public int m_cardNo;                // 卡号，-1 表示未连接
        public string m_cardType = "";      // 控制卡型号，如 "DMC5800"
        private int m_totalAxisNum = 2;     // 轴数，取自配置表的型号行

        DataTable m_table = mainForm.m_tableList[mainForm.m_curindex];

        // 状态表各行：前四行为运动量，其后为轴 IO 信号
        private string[] m_rowNames = new string[] { "指令位置", "编码器位置", "当前速度", "运动状态",
            "报警(ALM)", "正限位(PEL)", "负限位(MEL)", "急停(EMG)", "原点(ORG)" };
        // 轴 IO 状态字中 ALM、PEL、MEL、EMG、ORG 的位，按各卡接口的位定义
        private int[] m_ioBits = new int[] { 0x01, 0x02, 0x04, 0x08, 0x10 };

        public statusControl()
        {
            InitializeComponent();
        }

        private void statusControl_Load(object sender, EventArgs e)
        {
            if (m_table.Rows.Count > 0)
            {
                foreach (DataRow row in m_table.Rows)
                {
                    if (row["配置类型"].ToString() == "0")
                    {
                        m_totalAxisNum = int.Parse(row["轴数"].ToString());
                        if (m_totalAxisNum < 2)
                        {
                            m_totalAxisNum = 2;
                        }
                    }
                }
            }
            if (m_cardType == "DMC2410C" || m_cardType == "DMC5480")
            {
                m_ioBits = new int[] { 0x08, 0x01, 0x02, 0x04, 0x10 };
            }
            if (m_cardType == "DMC1C80")
            {
                // 该卡的 IO 状态字没有急停位
                m_ioBits = new int[] { (int)AxisIoStatusEnum.AxisIoALM, (int)AxisIoStatusEnum.AxisIoPEL,
                    (int)AxisIoStatusEnum.AxisIoMEL, 0, (int)AxisIoStatusEnum.AxisIoORG };
            }
            creatStatusView();
            setString();

            // 未连接时不读卡
            if (m_cardNo != -1)
            {
                refreshStatus();
                statusTimer.Enabled = true;
            }
        }

        /// <summary>
        /// 建立状态表：第一列为参数项，其后每轴一列
        /// </summary>
        private void creatStatusView()
        {
            DataGridViewColumn column = new DataGridViewTextBoxColumn();
            column.HeaderText = "参数项";
            column.SortMode = DataGridViewColumnSortMode.NotSortable;
            column.DefaultCellStyle.BackColor = Color.LightGray;
            column.Width = 100;
            statusData.Columns.Add(column);
            int width = (statusData.Width - column.Width - 5) / m_totalAxisNum;
            for (int i = 0; i < m_totalAxisNum; i++)
            {
                column = new DataGridViewTextBoxColumn();
                column.HeaderText = "#" + i.ToString();
                column.Width = width;
                column.SortMode = DataGridViewColumnSortMode.NotSortable;
                column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter;
                column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                statusData.Columns.Add(column);
            }
            for (int i = 0; i < m_rowNames.Length; i++)
            {
                statusData.Rows.Add();
                statusData.Rows[i].Cells[0].Value = m_rowNames[i];
            }
            statusData.ClearSelection();
        }

        private void statusTimer_Tick(object sender, EventArgs e)
        {
            refreshStatus();
        }

        /// <summary>
        /// 从控制卡读取各轴状态，按卡型号选用对应的卡接口
        /// </summary>
        private void refreshStatus()
        {
            ushort cardNo = (ushort)m_cardNo;
            for (ushort axis = 0; axis < m_totalAxisNum; axis++)
            {
                int cmdPos = 0;
                int encPos = 0;
                double speed = 0;
                ushort done = 1;
                int ioStatus = 0;
                if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" ||
                    m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" || m_cardType == "DMC5C00" ||
                    m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                {
                    cmdPos = CardFunction.m_LTDMC.get_position(cardNo, axis);
                    encPos = CardFunction.m_LTDMC.get_encoder(cardNo, axis);
                    speed = CardFunction.m_LTDMC.read_current_speed(cardNo, axis);
                    done = CardFunction.m_LTDMC.check_done(cardNo, axis);
                    ioStatus = CardFunction.m_LTDMC.axis_io_status(cardNo, axis);
                }
                if (m_cardType == "DMC2410C")
                {
                    cmdPos = CardFunction.m_2410C.get_position(cardNo, axis);
                    encPos = CardFunction.m_2410C.get_encoder(cardNo, axis);
                    speed = CardFunction.m_2410C.read_current_speed(cardNo, axis);
                    done = CardFunction.m_2410C.check_done(cardNo, axis);
                    ioStatus = CardFunction.m_2410C.axis_io_status(cardNo, axis);
                }
                if (m_cardType == "DMC5480")
                {
                    cmdPos = CardFunction.m_5480.get_position(cardNo, axis);
                    encPos = CardFunction.m_5480.get_encoder(cardNo, axis);
                    speed = CardFunction.m_5480.read_current_speed(cardNo, axis);
                    done = CardFunction.m_5480.check_done(cardNo, axis);
                    ioStatus = CardFunction.m_5480.axis_io_status(cardNo, axis);
                }
                if (m_cardType == "DMC1C80")
                {
                    cmdPos = CardFunction.m_1C80.get_position(cardNo, axis);
                    encPos = CardFunction.m_1C80.get_encoder(cardNo, axis);
                    speed = CardFunction.m_1C80.read_current_speed(cardNo, axis);
                    done = CardFunction.m_1C80.check_done(cardNo, axis);
                    ioStatus = CardFunction.m_1C80.axis_io_status(cardNo, axis);
                }

                int col = axis + 1;
                statusData.Rows[0].Cells[col].Value = cmdPos.ToString();
                statusData.Rows[1].Cells[col].Value = encPos.ToString();
                statusData.Rows[2].Cells[col].Value = speed.ToString("0.###");
                // check_done 为 0 表示正在运动
                string status = (done == 0) ? "运动" : "停止";
                GlobalVariables.g_LangManager.GetGridContext(status, ref status);
                statusData.Rows[3].Cells[col].Value = status;
                statusData.Rows[3].Cells[col].Style.BackColor = (done == 0) ? Color.LightGreen : Color.White;
                for (int i = 0; i < m_ioBits.Length; i++)
                {
                    bool active = (ioStatus & m_ioBits[i]) != 0;
                    string ioText = active ? "有效" : "无效";
                    GlobalVariables.g_LangManager.GetGridContext(ioText, ref ioText);
                    statusData.Rows[4 + i].Cells[col].Value = ioText;
                    statusData.Rows[4 + i].Cells[col].Style.BackColor = active ? Color.Red : Color.White;
                }
            }
        }

        private void setString()
        {
            string tmpString = statusData.Columns[0].HeaderText;
            GlobalVariables.g_LangManager.GetGridContext(tmpString, ref tmpString);
            statusData.Columns[0].HeaderText = tmpString;
            for (int i = 0; i < statusData.Rows.Count; i++)
            {
                tmpString = statusData.Rows[i].Cells[0].Value.ToString();
                GlobalVariables.g_LangManager.GetGridContext(tmpString, ref tmpString);
                statusData.Rows[i].Cells[0].Value = tmpString;
            }
        }
    }
}
