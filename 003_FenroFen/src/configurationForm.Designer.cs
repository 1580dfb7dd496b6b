using System.ComponentModel;
using System.Windows.Forms;

namespace FenroFen
{
    partial class configurationForm
    {
        /// <summary>
        /// 必需的设计器变量。
        /// </summary>
        private IContainer components = null;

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

        #region Windows Form Designer generated code

        /// <summary>
        /// 设计器支持所需的方法 - 不要使用代码编辑器修改
        /// 此方法的内容。
        /// </summary>
        private void InitializeComponent()
        {
            configTab = new TabControl();
            SuspendLayout();
            // 
            // configTab
            // 
            configTab.Dock = DockStyle.Fill;
            configTab.Location = new System.Drawing.Point(0, 0);
            configTab.Name = "configTab";
            configTab.SelectedIndex = 0;
            configTab.Size = new System.Drawing.Size(1072, 616);
            configTab.TabIndex = 0;
            // 
            // configurationForm
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(1072, 616);
            Controls.Add(configTab);
            FormBorderStyle = FormBorderStyle.FixedSingle;
            MaximizeBox = false;
            Name = "configurationForm";
            StartPosition = FormStartPosition.CenterScreen;
            Text = "参数配置";
            FormClosing += new FormClosingEventHandler(configurationForm_FormClosing);
            Load += new System.EventHandler(configurationForm_Load);
            ResumeLayout(false);
        }
        #endregion

        private System.Windows.Forms.TabControl configTab;
    }
}
