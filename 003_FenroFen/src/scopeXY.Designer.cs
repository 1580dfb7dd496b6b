namespace FenroFen
{
    partial class scopeXY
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
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(scopeXY));
            this.scopeBox = new System.Windows.Forms.PictureBox();
            this.workTimer = new System.Windows.Forms.Timer(this.components);
            this.rightClickMenu = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.alwaysShow = new System.Windows.Forms.ToolStripMenuItem();
            ((System.ComponentModel.ISupportInitialize)(this.scopeBox)).BeginInit();
            this.rightClickMenu.SuspendLayout();
            this.SuspendLayout();
            // 
            // scopeBox
            // 
            this.scopeBox.BackColor = System.Drawing.Color.Black;
            this.scopeBox.Cursor = System.Windows.Forms.Cursors.Cross;
            this.scopeBox.Dock = System.Windows.Forms.DockStyle.Fill;
            this.scopeBox.Location = new System.Drawing.Point(0, 0);
            this.scopeBox.Name = "scopeBox";
            this.scopeBox.Size = new System.Drawing.Size(182, 166);
            this.scopeBox.TabIndex = 0;
            this.scopeBox.TabStop = false;
            this.scopeBox.Paint += new System.Windows.Forms.PaintEventHandler(this.scopeBox_Paint);
            this.scopeBox.Resize += new System.EventHandler(this.scopeBox_Resize);
            // 
            // workTimer
            // 
            this.workTimer.Tick += new System.EventHandler(this.workTimer_Tick);
            // 
            // rightClickMenu
            // 
            this.rightClickMenu.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.alwaysShow});
            this.rightClickMenu.Name = "rightClickMenu";
            this.rightClickMenu.Size = new System.Drawing.Size(153, 48);
            // 
            // alwaysShow
            // 
            this.alwaysShow.Checked = true;
            this.alwaysShow.CheckState = System.Windows.Forms.CheckState.Checked;
            this.alwaysShow.Name = "alwaysShow";
            this.alwaysShow.Size = new System.Drawing.Size(152, 22);
            this.alwaysShow.Text = "Always above";
            this.alwaysShow.Click += new System.EventHandler(this.alwaysShow_Click);
            // 
            // scopeXY
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.AutoSize = true;
            this.ClientSize = new System.Drawing.Size(182, 166);
            this.ContextMenuStrip = this.rightClickMenu;
            this.Controls.Add(this.scopeBox);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Name = "scopeXY";
            this.StartPosition = System.Windows.Forms.FormStartPosition.Manual;
            this.Text = "平面曲线";
            this.TopMost = true;
            this.FormClosed += new System.Windows.Forms.FormClosedEventHandler(this.scopeXY_FormClosed);
            this.Load += new System.EventHandler(this.scopeXY_Load);
            ((System.ComponentModel.ISupportInitialize)(this.scopeBox)).EndInit();
            this.rightClickMenu.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        private System.Windows.Forms.PictureBox scopeBox;
        private System.Windows.Forms.Timer workTimer;
        private System.Windows.Forms.ContextMenuStrip rightClickMenu;
        private System.Windows.Forms.ToolStripMenuItem alwaysShow;
    }
}
