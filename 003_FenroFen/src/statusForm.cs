/*
 * Builds a status window for one motion card from the tab header text that the caller sets in
 * m_headText before the form loads. The load handler adds a status tab and, for the listed DMC
 * card types, a CANIO test tab, then translates the window title through the language manager.
 * Closing the form clears the global status flag.
 */
using System;
using System.Windows.Forms;

namespace FenroFen
{
    public partial class statusForm : Form
    {
        public string m_cardType = "";
        public string m_headText = "";    // 选项卡头部文本

        public statusForm()
        {
            InitializeComponent();
        }

        private void statusForm_Load(object sender, EventArgs e)
        {
            TabPage newSelection = new TabPage();
            statusControl m_status = new statusControl();

            // Only this exact text, including its three trailing spaces, means no card; m_cardType
            // then stays empty, so no CANIO tab is added.
            if (m_headText == "Disconnect   ")
            {
                m_status.m_cardNo = -1;
            }
            else
            {
                // For example "DMC3400-0" gives type DMC3400 and card 0; text with no dash, or a
                // non-numeric part after it, makes this branch throw.
                String[] strList = m_headText.Split('-');
                m_status.m_cardType = strList[0];
                m_status.m_cardNo = int.Parse(strList[1]);
                m_cardType = strList[0];
            }

            newSelection.Controls.Add(m_status);
            mainTabControl.Controls.Add(newSelection);
            newSelection.Text = m_headText;

            // 对于需要CANIO测试的卡，创建指定的页面
            if (m_cardType == "DMC3400" || m_cardType == "DMC3600"
                    || m_cardType == "DMC3800" || m_cardType == "DMC3c00"
                    || m_cardType == "DMC5600" || m_cardType == "DMC5400"
                    || m_cardType == "DMC5800" || m_cardType == "DMC5c00")
            {
                TabPage newSelection1 = new TabPage();
                CANIOModule m_module = new CANIOModule();
                m_module.m_cardNo = m_status.m_cardNo;
                m_module.m_inputNum = 16;
                m_module.m_outputNum = 16;
                newSelection1.Controls.Add(m_module);
                mainTabControl.Controls.Add(newSelection1);
                newSelection1.Text = "CANIO测试";
                string sTemp1 = newSelection1.Text;
                // The tab text serves as the lookup key and is replaced in place by the
                // translation.
                GlobalVariables.g_LangManager.GetDlgContext(sTemp1, ref sTemp1);
                newSelection1.Text = sTemp1; 
            }

            setString();
        }

        private void statusForm_FormClosing(object sender, FormClosingEventArgs e)
        {
            GlobalVariables.m_bStatus = false;
        }

        private void setString()
        {
            string sTemp = this.Text;
            GlobalVariables.g_LangManager.GetDlgContext(sTemp, ref sTemp);
            this.Text = sTemp;
        }
    }
}
