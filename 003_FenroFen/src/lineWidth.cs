using System;
using System.Windows.Forms;

namespace FenroFen
{
    /// <summary>
    /// 单轴位置比较绘图参数：零点右侧（正向）和左侧（负向）显示的脉冲数。
    /// </summary>
    public partial class lineWidth : Form
    {
        public int m_Plus = 2000;
        public int m_Minus = 2000;

        public lineWidth()
        {
            InitializeComponent();
        }

        private void confirmBtn_Click(object sender, EventArgs e)
        {
            try
            {
                m_Plus = int.Parse(plusText.Text);
                m_Minus = int.Parse(minusText.Text);
            }
            catch
            {
                string prompt = "参数输入错误";
                string prompt1 = "提示";
                GlobalVariables.g_LangManager.GetPromptContext(prompt, ref prompt);
                GlobalVariables.g_LangManager.GetPromptContext(prompt1, ref prompt1);
                MessageBox.Show(prompt, prompt1);
            }
        }

        private void lineWidth_Load(object sender, EventArgs e)
        {
            plusText.Text = m_Plus.ToString();
            minusText.Text = m_Minus.ToString();

            setString();
        }

        private void setString()
        {
            string lang_str;

            lang_str = this.Text;
            GlobalVariables.g_LangManager.GetDlgContext(lang_str, ref lang_str);
            this.Text = lang_str;

            foreach (Control control in this.Controls)
            {
                lang_str = control.Text;
                GlobalVariables.g_LangManager.GetControlContext(lang_str, ref lang_str);
                control.Text = lang_str;
            }
        }
    }
}
