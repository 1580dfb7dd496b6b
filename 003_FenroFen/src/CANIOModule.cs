using System;
using System.Drawing;
using System.Windows.Forms;

namespace FenroFen
{
    /// <summary>
    /// CANIO测试页：设置 CAN 链路（节点数、波特率、连接/断开），按节点显示输入口电平、读写输出口电平。
    /// </summary>
    public partial class CANIOModule : UserControl
    {
        public int m_cardNo;            // 卡号，-1 表示未连接
        public int m_inputNum = 16;     // 每个节点的输入口数
        public int m_outputNum = 16;    // 每个节点的输出口数

        private PictureBox[] p_input;
        private CheckBox[] c_output;
        private Image m_ledOn = global::FenroFen.Properties.Resources.led_down;
        private Image m_ledOff = global::FenroFen.Properties.Resources.led_up;

        public CANIOModule()
        {
            InitializeComponent();
        }

        private void CANIOModule_Load(object sender, EventArgs e)
        {
            for (int i = 1; i <= 8; i++)
            {
                nodeNumCombo.Items.Add(i.ToString());
            }
            nodeNumCombo.SelectedIndex = 0;
            baudCombo.SelectedIndex = 0;
            nodeCombo.Items.Add("1");
            nodeCombo.SelectedIndex = 0;

            LayoutIO();
            setString();

            // 未连接时不读卡
            if (m_cardNo != -1)
            {
                refreshIO();
                canTimer.Enabled = true;
            }
        }

        /// <summary>
        /// 按输入、输出口数排列输入指示灯和输出选择框，每行 8 个
        /// </summary>
        private void LayoutIO()
        {
            p_input = new PictureBox[m_inputNum];
            for (int i = 0; i < m_inputNum; i++)
            {
                Label label = new Label();
                label.AutoSize = true;
                label.Text = "IN" + i.ToString();
                label.Location = new Point(15 + (i % 8) * 85, 25 + (i / 8) * 40);
                inputGroup.Controls.Add(label);

                p_input[i] = new PictureBox();
                p_input[i].Name = "in" + i.ToString();
                p_input[i].Size = new Size(20, 20);
                p_input[i].BackgroundImageLayout = ImageLayout.Stretch;
                p_input[i].BackgroundImage = m_ledOff;
                p_input[i].Location = new Point(55 + (i % 8) * 85, 20 + (i / 8) * 40);
                inputGroup.Controls.Add(p_input[i]);
            }
            c_output = new CheckBox[m_outputNum];
            for (int i = 0; i < m_outputNum; i++)
            {
                c_output[i] = new CheckBox();
                c_output[i].Name = "out" + i.ToString();
                c_output[i].AutoSize = true;
                c_output[i].Text = "OUT" + i.ToString();
                c_output[i].Tag = i;
                c_output[i].Location = new Point(15 + (i % 8) * 85, 22 + (i / 8) * 40);
                c_output[i].Click += new EventHandler(output_Click);
                outputGroup.Controls.Add(c_output[i]);
            }
        }

        /// <summary>
        /// 连接：按所选节点数和波特率打开 CAN 链路
        /// </summary>
        private void connectBtn_Click(object sender, EventArgs e)
        {
            ushort nodeNum = (ushort)(nodeNumCombo.SelectedIndex + 1);
            // 波特率序号：0 1000K，1 800K，2 500K，3 250K，4 125K，5 100K
            ushort baud = (ushort)baudCombo.SelectedIndex;
            CardFunction.m_LTDMC.set_can_state((ushort)m_cardNo, nodeNum, 1, baud);
            // 当前节点可选 1 到节点数
            nodeCombo.Items.Clear();
            for (int i = 1; i <= nodeNum; i++)
            {
                nodeCombo.Items.Add(i.ToString());
            }
            nodeCombo.SelectedIndex = 0;
            refreshIO();
        }

        private void disconnectBtn_Click(object sender, EventArgs e)
        {
            ushort nodeNum = (ushort)(nodeNumCombo.SelectedIndex + 1);
            ushort baud = (ushort)baudCombo.SelectedIndex;
            CardFunction.m_LTDMC.set_can_state((ushort)m_cardNo, nodeNum, 0, baud);
            refreshIO();
        }

        /// <summary>
        /// 输出选择框：选中输出高电平 1，未选中输出 0
        /// </summary>
        private void output_Click(object sender, EventArgs e)
        {
            CheckBox box = (CheckBox)sender;
            ushort node = (ushort)(nodeCombo.SelectedIndex + 1);
            ushort onOff = (ushort)(box.Checked ? 1 : 0);
            CardFunction.m_LTDMC.write_can_outbit((ushort)m_cardNo, node, (ushort)(int)box.Tag, onOff);
        }

        private void canTimer_Tick(object sender, EventArgs e)
        {
            refreshIO();
        }

        /// <summary>
        /// 读取链路状态和当前节点的输入、输出口电平
        /// </summary>
        private void refreshIO()
        {
            ushort cardNo = (ushort)m_cardNo;
            ushort nodeNum = 0;
            ushort state = 0;
            CardFunction.m_LTDMC.get_can_state(cardNo, ref nodeNum, ref state);
            string stateText = (state == 1) ? "已连接" : "未连接";
            GlobalVariables.g_LangManager.GetControlContext(stateText, ref stateText);
            stateLabel.Text = stateText;
            stateLabel.ForeColor = (state == 1) ? Color.Green : Color.Red;

            ushort node = (ushort)(nodeCombo.SelectedIndex + 1);
            for (int i = 0; i < m_inputNum; i++)
            {
                if (CardFunction.m_LTDMC.read_can_inbit(cardNo, node, (ushort)i) == 1)
                {
                    p_input[i].BackgroundImage = m_ledOn;
                }
                else
                {
                    p_input[i].BackgroundImage = m_ledOff;
                }
            }
            for (int i = 0; i < m_outputNum; i++)
            {
                c_output[i].Checked = CardFunction.m_LTDMC.read_can_outbit(cardNo, node, (ushort)i) == 1;
            }
        }

        private void setString()
        {
            string tmpString;
            foreach (Control c in this.Controls)
            {
                tmpString = c.Text;
                GlobalVariables.g_LangManager.GetControlContext(tmpString, ref tmpString);
                c.Text = tmpString;
            }
            foreach (Control c in canGroup.Controls)
            {
                tmpString = c.Text;
                GlobalVariables.g_LangManager.GetControlContext(tmpString, ref tmpString);
                c.Text = tmpString;
            }
        }
    }
}
