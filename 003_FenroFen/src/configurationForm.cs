using System;
using System.Windows.Forms;

namespace FenroFen
{
    /// <summary>
    /// 参数配置窗口：承载 configControl，关闭时如参数已修改未保存则询问保存方式。
    /// </summary>
    public partial class configurationForm : Form
    {
        /// <summary>
        /// 参数已修改但尚未写入文件或控制卡。configControl 修改参数时置位，写入文件或控制卡后清除。
        /// </summary>
        public static bool m_bWritePARAM = false;

        public string m_cardType = "";
        public string m_headText = "";    // 选项卡头部文本，如 "DMC5800-0   "

        public configurationForm()
        {
            InitializeComponent();
        }

        private void configurationForm_Load(object sender, EventArgs e)
        {
            TabPage tab1 = new TabPage();
            configControl control = new configControl();
            // 未连接时卡号为 -1，读写控制卡不做任何操作
            if (m_headText == "Disconnect   ")
            {
                control.m_cardNo = -1;
            }
            else
            {
                // 标题为 "型号-卡号"
                string[] strings = m_headText.Split('-');
                control.m_cardNo = int.Parse(strings[1]);
                control.m_cardType = strings[0];
                m_cardType = strings[0];
            }
            control.m_headText = m_headText;
            tab1.Controls.Add(control);
            configTab.Controls.Add(tab1);
            tab1.Text = m_headText;

            setString();
        }

        private void configurationForm_FormClosing(object sender, FormClosingEventArgs e)
        {
            // 参数已修改未保存：保存到文件 / 写入到控制卡 / 不保存
            if (m_bWritePARAM)
            {
                paramSaveForm saveForm = new paramSaveForm();
                saveForm.m_headText = m_headText;
                saveForm.ShowDialog(this);
            }
            GlobalVariables.m_bConfig = false;
        }

        private void setString()
        {
            string key = this.Text;
            GlobalVariables.g_LangManager.GetDlgContext(key, ref key);
            this.Text = key;
        }
    }
}
