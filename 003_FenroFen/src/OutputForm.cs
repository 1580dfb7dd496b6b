using System;
using System.Text;
using System.Windows.Forms;

namespace FenroFen
{
    /// <summary>
    /// 功能 : 输出窗口, 显示测试中调用的函数及其返回值(运动测试窗口中按 Ctrl+O 打开)
    /// </summary>
    public class OutputForm : System.Windows.Forms.Form
    {
        private static OutputForm m_outputForm; //!< 已打开的输出窗口
        private static StringBuilder m_log = new StringBuilder(); //!< 全部输出内容, 窗口打开前写入的也保留

        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.TextBox outputText; //!< 输出内容

        public OutputForm()
        {
            InitializeComponent();
        }

        /// <summary>
        /// 打开输出窗口; 已打开时激活它
        /// </summary>
        /// <param name="owner">所属窗口</param>
        public static new void Show(IWin32Window owner)
        {
            // 所属窗口关闭时 Mono 不关闭输出窗口, 只留下看不见的无主窗口: 关掉它, 下面再开一个
            if (m_outputForm != null && !m_outputForm.IsDisposed && m_outputForm.Owner == null)
            {
                m_outputForm.Close();
            }
            if (m_outputForm == null || m_outputForm.IsDisposed)
            {
                m_outputForm = new OutputForm();
                ((Form)m_outputForm).Show(owner);
            }
            else
            {
                m_outputForm.Activate();
            }
        }

        /// <summary>
        /// 输出函数的返回值, 0 为成功
        /// </summary>
        /// <param name="funcName">函数名</param>
        /// <param name="retVal">返回值</param>
        public static void WriteResult(string funcName, short retVal)
        {
            WriteLine(funcName + " 返回值 = " + retVal.ToString());
        }

        /// <summary>
        /// 输出一行文字
        /// </summary>
        public static void WriteLine(string text)
        {
            string line = text + Environment.NewLine;
            m_log.Append(line);
            if (m_outputForm != null && !m_outputForm.IsDisposed)
            {
                m_outputForm.outputText.AppendText(line);
            }
        }

        private void OutputForm_Load(object sender, EventArgs e)
        {
            outputText.Text = m_log.ToString();
            outputText.SelectionStart = outputText.TextLength;
            outputText.ScrollToCaret();

            string str = this.Text;
            GlobalVariables.g_LangManager.GetDlgContext(str, ref str);
            this.Text = str;
        }

        /// <summary>
        /// 清理所有正在使用的资源。
        /// </summary>
        /// <param name="disposing">如果应释放托管资源，为 true；否则为 false。</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows 窗体设计器生成的代码

        /// <summary>
        /// 设计器支持所需的方法 - 不要
        /// 使用代码编辑器修改此方法的内容。
        /// </summary>
        private void InitializeComponent()
        {
            this.outputText = new System.Windows.Forms.TextBox();
            this.SuspendLayout();
            // 
            // outputText
            // 
            this.outputText.BackColor = System.Drawing.SystemColors.Window;
            this.outputText.Dock = System.Windows.Forms.DockStyle.Fill;
            this.outputText.Location = new System.Drawing.Point(0, 0);
            this.outputText.Multiline = true;
            this.outputText.Name = "outputText";
            this.outputText.ReadOnly = true;
            this.outputText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.outputText.Size = new System.Drawing.Size(384, 362);
            this.outputText.TabIndex = 0;
            // 
            // OutputForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(384, 362);
            this.Controls.Add(this.outputText);
            this.Name = "OutputForm";
            this.StartPosition = System.Windows.Forms.FormStartPosition.Manual;
            this.Location = new System.Drawing.Point(600, 100);
            this.Text = "输出";
            this.Load += new System.EventHandler(this.OutputForm_Load);
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion
    }
}
