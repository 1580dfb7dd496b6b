using System.ComponentModel;
using System.Windows.Forms;

namespace FenroFen
{
    partial class moveTestForm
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
            ComponentResourceManager resources = new ComponentResourceManager(typeof(moveTestForm));
            testTab = new TabControl();
            SuspendLayout();
            // 
            // testTab
            // 
            testTab.Dock = DockStyle.Fill;
            testTab.Location = new System.Drawing.Point(0, 0);
            testTab.Name = "testTab";
            testTab.SelectedIndex = 0;
            testTab.Size = new System.Drawing.Size(1018, 668);
            testTab.TabIndex = 0;
            // 
            // moveTestForm
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(1018, 668);
            Controls.Add(testTab);
            FormBorderStyle = FormBorderStyle.FixedSingle;
            Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            KeyPreview = true;
            MaximizeBox = false;
            Name = "moveTestForm";
            StartPosition = FormStartPosition.CenterScreen;
            Text = "运动测试";
            FormClosing += new FormClosingEventHandler(moveTestForm_FormClosing);
            Load += new System.EventHandler(moveTestForm_Load);
            KeyDown += new KeyEventHandler(moveTestForm_KeyDown);
            ResumeLayout(false);
        }
        #endregion

        private System.Windows.Forms.TabControl testTab;
    }
}
