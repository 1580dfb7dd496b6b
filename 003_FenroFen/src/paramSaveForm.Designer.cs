namespace FenroFen
{
    partial class paramSaveForm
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(paramSaveForm));
            this.fileSave = new System.Windows.Forms.Button();
            this.cardSave = new System.Windows.Forms.Button();
            this.cancel = new System.Windows.Forms.Button();
            this.label1 = new System.Windows.Forms.Label();
            this.SuspendLayout();
            // 
            // fileSave
            // 
            this.fileSave.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.fileSave.Location = new System.Drawing.Point(6, 32);
            this.fileSave.Name = "fileSave";
            this.fileSave.Size = new System.Drawing.Size(100, 23);
            this.fileSave.TabIndex = 0;
            this.fileSave.Text = "保存到文件";
            this.fileSave.UseVisualStyleBackColor = true;
            this.fileSave.Click += new System.EventHandler(this.fileSave_Click);
            // 
            // cardSave
            // 
            this.cardSave.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.cardSave.Location = new System.Drawing.Point(112, 32);
            this.cardSave.Name = "cardSave";
            this.cardSave.Size = new System.Drawing.Size(100, 23);
            this.cardSave.TabIndex = 1;
            this.cardSave.Text = "写入到控制卡";
            this.cardSave.UseVisualStyleBackColor = true;
            this.cardSave.Click += new System.EventHandler(this.cardSave_Click);
            // 
            // cancel
            // 
            this.cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.cancel.Location = new System.Drawing.Point(218, 32);
            this.cancel.Name = "cancel";
            this.cancel.Size = new System.Drawing.Size(100, 23);
            this.cancel.TabIndex = 2;
            this.cancel.Text = "不保存";
            this.cancel.UseVisualStyleBackColor = true;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(31, 9);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(161, 12);
            this.label1.TabIndex = 3;
            this.label1.Text = "配置参数已改变，是否更新？";
            // 
            // paramSaveForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(324, 62);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.cancel);
            this.Controls.Add(this.cardSave);
            this.Controls.Add(this.fileSave);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Name = "paramSaveForm";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "参数配置修改";
            this.Load += new System.EventHandler(this.paramSaveForm_Load);
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private System.Windows.Forms.Button fileSave;
        private System.Windows.Forms.Button cardSave;
        private System.Windows.Forms.Button cancel;
        private System.Windows.Forms.Label label1;
    }
}
