namespace FenroFen
{
    partial class coordinateSetForm
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.label1 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.xPlusText = new System.Windows.Forms.TextBox();
            this.xMinusText = new System.Windows.Forms.TextBox();
            this.yPlusText = new System.Windows.Forms.TextBox();
            this.yMinusText = new System.Windows.Forms.TextBox();
            this.confirmBtn = new System.Windows.Forms.Button();
            this.cancelBtn = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(31, 9);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(47, 12);
            this.label1.TabIndex = 0;
            this.label1.Text = "X轴正向";
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(101, 9);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(47, 12);
            this.label2.TabIndex = 1;
            this.label2.Text = "X轴负向";
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(31, 60);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(47, 12);
            this.label3.TabIndex = 0;
            this.label3.Text = "Y轴正向";
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(101, 60);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(47, 12);
            this.label4.TabIndex = 1;
            this.label4.Text = "Y轴负向";
            // 
            // xPlusText
            // 
            this.xPlusText.Location = new System.Drawing.Point(29, 26);
            this.xPlusText.Name = "xPlusText";
            this.xPlusText.Size = new System.Drawing.Size(49, 21);
            this.xPlusText.TabIndex = 2;
            // 
            // xMinusText
            // 
            this.xMinusText.Location = new System.Drawing.Point(100, 26);
            this.xMinusText.Name = "xMinusText";
            this.xMinusText.Size = new System.Drawing.Size(49, 21);
            this.xMinusText.TabIndex = 2;
            // 
            // yPlusText
            // 
            this.yPlusText.Location = new System.Drawing.Point(29, 78);
            this.yPlusText.Name = "yPlusText";
            this.yPlusText.Size = new System.Drawing.Size(49, 21);
            this.yPlusText.TabIndex = 2;
            // 
            // yMinusText
            // 
            this.yMinusText.Location = new System.Drawing.Point(103, 78);
            this.yMinusText.Name = "yMinusText";
            this.yMinusText.Size = new System.Drawing.Size(49, 21);
            this.yMinusText.TabIndex = 2;
            // 
            // confirmBtn
            // 
            this.confirmBtn.Location = new System.Drawing.Point(28, 114);
            this.confirmBtn.Name = "confirmBtn";
            this.confirmBtn.Size = new System.Drawing.Size(49, 21);
            this.confirmBtn.TabIndex = 3;
            this.confirmBtn.Text = "确定";
            this.confirmBtn.UseVisualStyleBackColor = true;
            this.confirmBtn.Click += new System.EventHandler(this.confirmBtn_Click);
            // 
            // cancelBtn
            // 
            this.cancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.cancelBtn.Location = new System.Drawing.Point(102, 114);
            this.cancelBtn.Name = "cancelBtn";
            this.cancelBtn.Size = new System.Drawing.Size(49, 21);
            this.cancelBtn.TabIndex = 4;
            this.cancelBtn.Text = "取消";
            this.cancelBtn.UseVisualStyleBackColor = true;
            // 
            // coordinateSetForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(181, 150);
            this.Controls.Add(this.cancelBtn);
            this.Controls.Add(this.confirmBtn);
            this.Controls.Add(this.yMinusText);
            this.Controls.Add(this.xMinusText);
            this.Controls.Add(this.yPlusText);
            this.Controls.Add(this.xPlusText);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.label1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.Name = "coordinateSetForm";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "绘图参数设置";
            this.Load += new System.EventHandler(this.coordinateSetForm_Load);
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.TextBox xPlusText;
        private System.Windows.Forms.TextBox xMinusText;
        private System.Windows.Forms.TextBox yPlusText;
        private System.Windows.Forms.TextBox yMinusText;
        private System.Windows.Forms.Button confirmBtn;
        private System.Windows.Forms.Button cancelBtn;
    }
}
