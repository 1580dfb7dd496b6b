namespace FenroFen
{
    partial class statusControl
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
            this.components = new System.ComponentModel.Container();
            this.statusData = new System.Windows.Forms.DataGridView();
            this.statusTimer = new System.Windows.Forms.Timer(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.statusData)).BeginInit();
            this.SuspendLayout();
            // 
            // statusData
            // 
            this.statusData.AllowUserToAddRows = false;
            this.statusData.AllowUserToDeleteRows = false;
            this.statusData.AllowUserToResizeColumns = false;
            this.statusData.AllowUserToResizeRows = false;
            this.statusData.BackgroundColor = System.Drawing.SystemColors.HighlightText;
            this.statusData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing;
            this.statusData.Location = new System.Drawing.Point(6, 6);
            this.statusData.MultiSelect = false;
            this.statusData.Name = "statusData";
            this.statusData.ReadOnly = true;
            this.statusData.RowHeadersVisible = false;
            this.statusData.RowTemplate.Height = 23;
            this.statusData.Size = new System.Drawing.Size(730, 240);
            this.statusData.TabIndex = 0;
            // 
            // statusTimer
            // 
            this.statusTimer.Tick += new System.EventHandler(this.statusTimer_Tick);
            // 
            // statusControl
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.statusData);
            this.Name = "statusControl";
            this.Size = new System.Drawing.Size(745, 490);
            this.Load += new System.EventHandler(this.statusControl_Load);
            ((System.ComponentModel.ISupportInitialize)(this.statusData)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.DataGridView statusData;
        private System.Windows.Forms.Timer statusTimer;
    }
}
