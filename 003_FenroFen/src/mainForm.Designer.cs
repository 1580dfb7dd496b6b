namespace FenroFen
{
    partial class mainForm
    {
        /// <summary>
        /// 必需的设计器变量。
        /// </summary>
        private System.ComponentModel.IContainer components = null;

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
            this.mainTabControl = new FenroFen.TabControlEx();
            this.tabPage1 = new System.Windows.Forms.TabPage();
            this.connectControl1 = new FenroFen.connectControl();
            this.tabPage2 = new System.Windows.Forms.TabPage();
            this.connectControl2 = new FenroFen.connectControl();
            this.tabPage3 = new System.Windows.Forms.TabPage();
            this.connectControl3 = new FenroFen.connectControl();
            this.mainTabControl.SuspendLayout();
            this.tabPage1.SuspendLayout();
            this.tabPage2.SuspendLayout();
            this.tabPage3.SuspendLayout();
            this.SuspendLayout();
            // 
            // mainTabControl
            // 
            this.mainTabControl.Controls.Add(this.tabPage1);
            this.mainTabControl.Controls.Add(this.tabPage2);
            this.mainTabControl.Controls.Add(this.tabPage3);
            this.mainTabControl.Dock = System.Windows.Forms.DockStyle.Fill;
            this.mainTabControl.Location = new System.Drawing.Point(0, 0);
            this.mainTabControl.Name = "mainTabControl";
            this.mainTabControl.SelectedIndex = 0;
            this.mainTabControl.Size = new System.Drawing.Size(616, 110);
            this.mainTabControl.TabIndex = 0;
            this.mainTabControl.SelectedIndexChanged += new System.EventHandler(this.mainTabControl_SelectedIndexChanged);
            // 
            // tabPage1
            // 
            this.tabPage1.Controls.Add(this.connectControl1);
            this.tabPage1.Location = new System.Drawing.Point(4, 22);
            this.tabPage1.Name = "tabPage1";
            this.tabPage1.Padding = new System.Windows.Forms.Padding(3);
            this.tabPage1.Size = new System.Drawing.Size(608, 84);
            this.tabPage1.TabIndex = 0;
            this.tabPage1.Text = "Disconnect   ";
            this.tabPage1.UseVisualStyleBackColor = true;
            // 
            // connectControl1
            // 
            this.connectControl1.Location = new System.Drawing.Point(3, 3);
            this.connectControl1.Name = "connectControl1";
            this.connectControl1.Size = new System.Drawing.Size(601, 75);
            this.connectControl1.TabIndex = 0;
            // 
            // tabPage2
            // 
            this.tabPage2.Controls.Add(this.connectControl2);
            this.tabPage2.Location = new System.Drawing.Point(4, 22);
            this.tabPage2.Name = "tabPage2";
            this.tabPage2.Padding = new System.Windows.Forms.Padding(3);
            this.tabPage2.Size = new System.Drawing.Size(608, 84);
            this.tabPage2.TabIndex = 1;
            this.tabPage2.Text = "Disconnect   ";
            this.tabPage2.UseVisualStyleBackColor = true;
            // 
            // connectControl2
            // 
            this.connectControl2.Location = new System.Drawing.Point(3, 3);
            this.connectControl2.Name = "connectControl2";
            this.connectControl2.Size = new System.Drawing.Size(601, 75);
            this.connectControl2.TabIndex = 0;
            // 
            // tabPage3
            // 
            this.tabPage3.Controls.Add(this.connectControl3);
            this.tabPage3.Location = new System.Drawing.Point(4, 22);
            this.tabPage3.Name = "tabPage3";
            this.tabPage3.Padding = new System.Windows.Forms.Padding(3);
            this.tabPage3.Size = new System.Drawing.Size(608, 84);
            this.tabPage3.TabIndex = 2;
            this.tabPage3.Text = "Disconnect   ";
            this.tabPage3.UseVisualStyleBackColor = true;
            // 
            // connectControl3
            // 
            this.connectControl3.Location = new System.Drawing.Point(3, 3);
            this.connectControl3.Name = "connectControl3";
            this.connectControl3.Size = new System.Drawing.Size(601, 75);
            this.connectControl3.TabIndex = 0;
            // 
            // mainForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(616, 110);
            this.Controls.Add(this.mainTabControl);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.Name = "mainForm";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "运动控制卡调试";
            this.mainTabControl.ResumeLayout(false);
            this.tabPage1.ResumeLayout(false);
            this.tabPage2.ResumeLayout(false);
            this.tabPage3.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        #endregion

        private TabControlEx mainTabControl;
        private System.Windows.Forms.TabPage tabPage1;
        private connectControl connectControl1;
        private System.Windows.Forms.TabPage tabPage2;
        private connectControl connectControl2;
        private System.Windows.Forms.TabPage tabPage3;
        private connectControl connectControl3;
    }
}
