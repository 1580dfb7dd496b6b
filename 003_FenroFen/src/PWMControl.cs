using System;
using System.Windows.Forms;

namespace FenroFen
{
    /// <summary>
    /// PWM设置页：PWM 使能，按通道设置占空比和频率，设置后由控制卡保持。
    /// </summary>
    public partial class PWMControl : UserControl
    {
        public int m_cardNo;            // 卡号，-1 表示未连接
        public string m_cardType = "";  // 控制卡型号

        public PWMControl()
        {
            InitializeComponent();
        }

        private void PWMControl_Load(object sender, EventArgs e)
        {
            pwmNoCombo.SelectedIndex = 0;
            setString();
            if (m_cardNo == -1)
                return;
            // 从控制卡读回使能状态
            ushort enable = 0;
            CardFunction.m_LTDMC.get_pwm_enable((ushort)m_cardNo, ref enable);
            enableCheck.Checked = enable == 1;
        }

        /// <summary>
        /// 从控制卡读回当前通道的占空比、频率
        /// </summary>
        private void readPWM()
        {
            if (m_cardNo == -1)
                return;
            double duty = 0;
            double fre = 0;
            CardFunction.m_LTDMC.get_pwm_output((ushort)m_cardNo, (ushort)pwmNoCombo.SelectedIndex, ref duty, ref fre);
            dutyText.Text = duty.ToString();
            freText.Text = fre.ToString();
        }

        private void pwmNoCombo_SelectedIndexChanged(object sender, EventArgs e)
        {
            readPWM();
        }

        private void setBtn_Click(object sender, EventArgs e)
        {
            if (m_cardNo == -1)
                return;
            double duty;
            double fre;
            try
            {
                duty = double.Parse(dutyText.Text);
                fre = double.Parse(freText.Text);
            }
            catch
            {
                string prompt = "参数输入错误";
                string prompt1 = "提示";
                GlobalVariables.g_LangManager.GetPromptContext(prompt, ref prompt);
                GlobalVariables.g_LangManager.GetPromptContext(prompt1, ref prompt1);
                MessageBox.Show(prompt, prompt1);
                return;
            }
            // 占空比 0~1，频率单位 Hz
            CardFunction.m_LTDMC.set_pwm_enable((ushort)m_cardNo, (ushort)(enableCheck.Checked ? 1 : 0));
            CardFunction.m_LTDMC.set_pwm_output((ushort)m_cardNo, (ushort)pwmNoCombo.SelectedIndex, duty, fre);
            readPWM();
        }

        private void setString()
        {
            string tmpString;
            foreach (Control c in pwmGroup.Controls)
            {
                tmpString = c.Text;
                GlobalVariables.g_LangManager.GetControlContext(tmpString, ref tmpString);
                c.Text = tmpString;
            }
            tmpString = pwmGroup.Text;
            GlobalVariables.g_LangManager.GetControlContext(tmpString, ref tmpString);
            pwmGroup.Text = tmpString;
        }
    }
}
