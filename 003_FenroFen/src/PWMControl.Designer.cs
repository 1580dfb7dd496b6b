namespace FenroFen
{
    partial class PWMControl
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

        #region 组件设计器生成的代码

        /// <summary> 
        /// 设计器支持所需的方法 - 不要
        /// 使用代码编辑器修改此方法的内容。
        /// </summary>
        private void InitializeComponent()
        {
            this.pwmGroup = new System.Windows.Forms.GroupBox();
            this.enableCheck = new System.Windows.Forms.CheckBox();
            this.label1 = new System.Windows.Forms.Label();
            this.pwmNoCombo = new System.Windows.Forms.ComboBox();
            this.label2 = new System.Windows.Forms.Label();
            this.dutyText = new System.Windows.Forms.TextBox();
            this.label3 = new System.Windows.Forms.Label();
            this.freText = new System.Windows.Forms.TextBox();
            this.setBtn = new System.Windows.Forms.Button();
            this.pwmGroup.SuspendLayout();
            this.SuspendLayout();
            // 
            // pwmGroup
            // 
            this.pwmGroup.Controls.Add(this.enableCheck);
            this.pwmGroup.Controls.Add(this.label1);
            this.pwmGroup.Controls.Add(this.pwmNoCombo);
            this.pwmGroup.Controls.Add(this.label2);
            this.pwmGroup.Controls.Add(this.dutyText);
            this.pwmGroup.Controls.Add(this.label3);
            this.pwmGroup.Controls.Add(this.freText);
            this.pwmGroup.Controls.Add(this.setBtn);
            this.pwmGroup.Location = new System.Drawing.Point(10, 10);
            this.pwmGroup.Name = "pwmGroup";
            this.pwmGroup.Size = new System.Drawing.Size(300, 190);
            this.pwmGroup.TabIndex = 0;
            this.pwmGroup.TabStop = false;
            this.pwmGroup.Text = "PWM输出设置";
            // 
            // enableCheck
            // 
            this.enableCheck.AutoSize = true;
            this.enableCheck.Location = new System.Drawing.Point(20, 25);
            this.enableCheck.Name = "enableCheck";
            this.enableCheck.Size = new System.Drawing.Size(66, 16);
            this.enableCheck.TabIndex = 0;
            this.enableCheck.Text = "PWM使能";
            this.enableCheck.UseVisualStyleBackColor = true;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(20, 60);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(53, 12);
            this.label1.TabIndex = 1;
            this.label1.Text = "PWM通道";
            // 
            // pwmNoCombo
            // 
            this.pwmNoCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.pwmNoCombo.Items.AddRange(new object[] {
            "0",
            "1"});
            this.pwmNoCombo.Location = new System.Drawing.Point(110, 56);
            this.pwmNoCombo.Name = "pwmNoCombo";
            this.pwmNoCombo.Size = new System.Drawing.Size(100, 20);
            this.pwmNoCombo.TabIndex = 2;
            this.pwmNoCombo.SelectedIndexChanged += new System.EventHandler(this.pwmNoCombo_SelectedIndexChanged);
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(20, 95);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(77, 12);
            this.label2.TabIndex = 3;
            this.label2.Text = "占空比(0~1)";
            // 
            // dutyText
            // 
            this.dutyText.Location = new System.Drawing.Point(110, 91);
            this.dutyText.Name = "dutyText";
            this.dutyText.Size = new System.Drawing.Size(100, 21);
            this.dutyText.TabIndex = 4;
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(20, 130);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(59, 12);
            this.label3.TabIndex = 5;
            this.label3.Text = "频率(Hz)";
            // 
            // freText
            // 
            this.freText.Location = new System.Drawing.Point(110, 126);
            this.freText.Name = "freText";
            this.freText.Size = new System.Drawing.Size(100, 21);
            this.freText.TabIndex = 6;
            // 
            // setBtn
            // 
            this.setBtn.Location = new System.Drawing.Point(110, 156);
            this.setBtn.Name = "setBtn";
            this.setBtn.Size = new System.Drawing.Size(100, 23);
            this.setBtn.TabIndex = 7;
            this.setBtn.Text = "设置";
            this.setBtn.UseVisualStyleBackColor = true;
            this.setBtn.Click += new System.EventHandler(this.setBtn_Click);
            // 
            // PWMControl
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.pwmGroup);
            this.Name = "PWMControl";
            this.Size = new System.Drawing.Size(1000, 630);
            this.Load += new System.EventHandler(this.PWMControl_Load);
            this.pwmGroup.ResumeLayout(false);
            this.pwmGroup.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.GroupBox pwmGroup;
        private System.Windows.Forms.CheckBox enableCheck;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.ComboBox pwmNoCombo;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.TextBox dutyText;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.TextBox freText;
        private System.Windows.Forms.Button setBtn;
    }
}
