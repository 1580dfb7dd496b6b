/*
 * Hosts one tab holding a moveTestControl configured from m_headText, which the caller must set
 * before the form loads. Loading parses the header into card type and number, closing clears
 * GlobalVariables.m_bTest, and Ctrl+O opens OutputForm.
 */
using System;
using System.Windows.Forms;

namespace FenroFen
{
    public partial class moveTestForm : Form
    {
        public moveTestForm()
        {
            InitializeComponent();
        }

        public string m_cardType = "";
        public string m_headText = "";

        private void moveTestForm_FormClosing(object sender, FormClosingEventArgs e)
        {
            GlobalVariables.m_bTest = false;
        }

        private void moveTestForm_Load(object sender, EventArgs e)
        {
            TabPage tab1 = new TabPage();
            moveTestControl control = new moveTestControl();
            // Only this exact text, with its three trailing spaces, means no card; the control
            // then gets card number -1 and no type.
            if (m_headText == "Disconnect   ")
            {
                control.m_cardNo = -1;
            }
            else
            {
                // Expects "type-number", e.g. "A-2" gives type "A" and number 2; text without a
                // dash or with a non-numeric second part throws here.
                string[] strings = m_headText.Split('-');
                control.m_cardNo = int.Parse(strings[1]);
                control.m_cardType = strings[0];
                m_cardType = strings[0];
            }
            tab1.Controls.Add(control);
            testTab.Controls.Add(tab1);
            tab1.Text = m_headText;
            control.m_headText = m_headText;

            setString();
        }
        /// <summary>
        /// 命令键不论焦点在哪个子控件都先到这里; Mono 下正在编辑的表格单元格把按键留给编辑框, KeyPreview 收不到
        /// </summary>
        protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
        {
            if (keyData == (Keys.Control | Keys.O))
            {
                // Returning true marks the key handled so it is not processed again.
                moveTestForm_KeyDown(this, new KeyEventArgs(keyData));
                return true;
            }
            return base.ProcessCmdKey(ref msg, keyData);
        }

        private void moveTestForm_KeyDown(object sender, KeyEventArgs e)
        {
            // Ctrl+O comes here from ProcessCmdKey, whatever has the focus.
            if ((e.Control == true) && (e.KeyCode == Keys.O)) // Ctrl+O
            {
                OutputForm.Show(this);
            }
        }
        private void setString()
        {
            string key = this.Text;
            // The current title serves as the lookup key and is replaced by the translated text.
            GlobalVariables.g_LangManager.GetDlgContext(key, ref key);
            this.Text = key;
        }
    }
}
