/*
 * Dialog for four integers, the positive and negative extents of X and Y. Load shows the public
 * fields in the text boxes and translates the texts, and confirm parses the boxes back into those
 * fields. Values put into the fields before the dialog loads are what the boxes show.
 */
using System;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace FenroFen
{
    public partial class coordinateSetForm : Form
    {
        public int m_xPlus = 2000;
        public int m_xMinus = 2000;
        public int m_yPlus = 2000;
        public int m_yMinus = 2000;

        public coordinateSetForm()
        {
            InitializeComponent();
        }

        private void confirmBtn_Click(object sender, EventArgs e)
        {
            try
            {
                // int.Parse throws on empty, non-numeric or out-of-range text and jumps to the
                // catch; fields parsed before the failing box keep their new values.
                m_xPlus = int.Parse(xPlusText.Text);
                m_xMinus = int.Parse(xMinusText.Text);
                m_yPlus = int.Parse(yPlusText.Text);
                m_yMinus = int.Parse(yMinusText.Text);
                // Only valid input closes the dialog; after the error prompt it stays open.
                this.DialogResult = DialogResult.OK;
            }
            catch
            {
                string prompt = "参数输入错误";
                string prompt1 = "提示";
                // Each string is both the lookup key and the ref target, so the message shows
                // whatever the language manager leaves in it.
                GlobalVariables.g_LangManager.GetPromptContext(prompt, ref prompt);
                GlobalVariables.g_LangManager.GetPromptContext(prompt1, ref prompt1);
                MessageBox.Show(prompt, prompt1);

            }

        }

        private void coordinateSetForm_Load(object sender, EventArgs e)
        {
            xPlusText.Text = m_xPlus.ToString();
            xMinusText.Text = m_xMinus.ToString();
            yPlusText.Text = m_yPlus.ToString();
            yMinusText.Text = m_yMinus.ToString();

            setString();
        }

        private void setString()
        {
            string lang_str;

            lang_str = this.Text;
            GlobalVariables.g_LangManager.GetDlgContext(lang_str, ref lang_str);
            this.Text = lang_str;

            // Only direct children are translated, each using its current Text as the key, so the
            // text boxes' numbers also pass through the lookup.
            foreach (Control control in this.Controls)
            {
                lang_str = control.Text;
                GlobalVariables.g_LangManager.GetControlContext(lang_str, ref lang_str);
                control.Text = lang_str;

            }


        }

    }
}
