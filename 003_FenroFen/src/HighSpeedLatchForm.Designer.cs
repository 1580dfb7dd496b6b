namespace FenroFen
{
    partial class HighSpeedLatchForm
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

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.highSpeedLatchDgv = new MyDataGridView.CollapseDataGridView();
            this.searchStatusDgv = new System.Windows.Forms.DataGridView();
            this.searchLable = new System.Windows.Forms.Label();
            this.config = new System.Windows.Forms.Button();
            this.reset = new System.Windows.Forms.Button();
            this.search = new System.Windows.Forms.Button();
            this.latchedLable = new System.Windows.Forms.Label();
            this.workTimer = new System.Windows.Forms.Timer(this.components);
            this.AllCheckBox = new System.Windows.Forms.CheckBox();
            this.helpBtn = new System.Windows.Forms.Button();
            ((System.ComponentModel.ISupportInitialize)(this.highSpeedLatchDgv)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.searchStatusDgv)).BeginInit();
            this.SuspendLayout();
            // 
            // highSpeedLatchDgv
            // 
            this.highSpeedLatchDgv.AllowUserToAddRows = false;
            this.highSpeedLatchDgv.AllowUserToDeleteRows = false;
            this.highSpeedLatchDgv.BackgroundColor = System.Drawing.SystemColors.Control;
            this.highSpeedLatchDgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.highSpeedLatchDgv.Location = new System.Drawing.Point(12, 0);
            this.highSpeedLatchDgv.Name = "highSpeedLatchDgv";
            this.highSpeedLatchDgv.RowHeadersWidth = 20;
            this.highSpeedLatchDgv.RowTemplate.Height = 23;
            this.highSpeedLatchDgv.Size = new System.Drawing.Size(835, 219);
            this.highSpeedLatchDgv.TabIndex = 0;
            this.highSpeedLatchDgv.CellEnter += new System.Windows.Forms.DataGridViewCellEventHandler(this.highSpeedLatchDgv_CellEnter);
            this.highSpeedLatchDgv.CellValueChanged += new System.Windows.Forms.DataGridViewCellEventHandler(this.highSpeedLatchDgv_CellValueChanged);
            // 
            // searchStatusDgv
            // 
            this.searchStatusDgv.AllowUserToAddRows = false;
            this.searchStatusDgv.AllowUserToDeleteRows = false;
            this.searchStatusDgv.BackgroundColor = System.Drawing.SystemColors.Control;
            this.searchStatusDgv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.searchStatusDgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.searchStatusDgv.Location = new System.Drawing.Point(12, 259);
            this.searchStatusDgv.MultiSelect = false;
            this.searchStatusDgv.Name = "searchStatusDgv";
            this.searchStatusDgv.RowHeadersWidth = 20;
            this.searchStatusDgv.RowTemplate.Height = 23;
            this.searchStatusDgv.Size = new System.Drawing.Size(835, 93);
            this.searchStatusDgv.TabIndex = 1;
            this.searchStatusDgv.CellEnter += new System.Windows.Forms.DataGridViewCellEventHandler(this.searchStatusDgv_CellEnter);
            this.searchStatusDgv.CellPainting += new System.Windows.Forms.DataGridViewCellPaintingEventHandler(this.searchStatusDgv_CellPainting);
            // 
            // searchLable
            // 
            this.searchLable.AutoSize = true;
            this.searchLable.Location = new System.Drawing.Point(866, 259);
            this.searchLable.Name = "searchLable";
            this.searchLable.Size = new System.Drawing.Size(65, 12);
            this.searchLable.TabIndex = 2;
            this.searchLable.Text = "查找索引号";
            // 
            // config
            // 
            this.config.Cursor = System.Windows.Forms.Cursors.Hand;
            this.config.Location = new System.Drawing.Point(853, 56);
            this.config.Name = "config";
            this.config.Size = new System.Drawing.Size(98, 52);
            this.config.TabIndex = 3;
            this.config.Text = "配置锁存器";
            this.config.UseVisualStyleBackColor = true;
            this.config.Click += new System.EventHandler(this.config_Click);
            // 
            // reset
            // 
            this.reset.Cursor = System.Windows.Forms.Cursors.Hand;
            this.reset.Location = new System.Drawing.Point(853, 113);
            this.reset.Name = "reset";
            this.reset.Size = new System.Drawing.Size(98, 52);
            this.reset.TabIndex = 3;
            this.reset.Text = "复位锁存器";
            this.reset.UseVisualStyleBackColor = true;
            this.reset.Click += new System.EventHandler(this.reset_Click);
            // 
            // search
            // 
            this.search.Cursor = System.Windows.Forms.Cursors.Hand;
            this.search.Location = new System.Drawing.Point(853, 170);
            this.search.Name = "search";
            this.search.Size = new System.Drawing.Size(98, 52);
            this.search.TabIndex = 3;
            this.search.Text = "查找";
            this.search.UseVisualStyleBackColor = true;
            this.search.Click += new System.EventHandler(this.search_Click);
            // 
            // latchedLable
            // 
            this.latchedLable.AutoSize = true;
            this.latchedLable.Location = new System.Drawing.Point(63, 228);
            this.latchedLable.Name = "latchedLable";
            this.latchedLable.Size = new System.Drawing.Size(65, 12);
            this.latchedLable.TabIndex = 4;
            this.latchedLable.Text = "已锁存个数";
            // 
            // workTimer
            // 
            this.workTimer.Tick += new System.EventHandler(this.workTimer_Tick);
            // 
            // AllCheckBox
            // 
            this.AllCheckBox.AutoSize = true;
            this.AllCheckBox.Enabled = false;
            this.AllCheckBox.Location = new System.Drawing.Point(862, 21);
            this.AllCheckBox.Name = "AllCheckBox";
            this.AllCheckBox.Size = new System.Drawing.Size(72, 16);
            this.AllCheckBox.TabIndex = 5;
            this.AllCheckBox.Text = "同时锁存";
            this.AllCheckBox.UseVisualStyleBackColor = true;
            // 
            // helpBtn
            // 
            this.helpBtn.BackColor = System.Drawing.SystemColors.Control;
            this.helpBtn.BackgroundImage = global::FenroFen.Properties.Resources.HelpS;
            this.helpBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom;
            this.helpBtn.Location = new System.Drawing.Point(943, 3);
            this.helpBtn.Name = "helpBtn";
            this.helpBtn.Size = new System.Drawing.Size(25, 25);
            this.helpBtn.TabIndex = 18;
            this.helpBtn.UseVisualStyleBackColor = false;
            this.helpBtn.Click += new System.EventHandler(this.helpBtn_Click);
            // 
            // HighSpeedLatchForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.helpBtn);
            this.Controls.Add(this.AllCheckBox);
            this.Controls.Add(this.latchedLable);
            this.Controls.Add(this.search);
            this.Controls.Add(this.reset);
            this.Controls.Add(this.config);
            this.Controls.Add(this.searchLable);
            this.Controls.Add(this.searchStatusDgv);
            this.Controls.Add(this.highSpeedLatchDgv);
            this.Name = "HighSpeedLatchForm";
            this.Size = new System.Drawing.Size(971, 574);
            this.Load += new System.EventHandler(this.HighSpeedLatchForm_Load);
            ((System.ComponentModel.ISupportInitialize)(this.highSpeedLatchDgv)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.searchStatusDgv)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private MyDataGridView.CollapseDataGridView highSpeedLatchDgv;
        private System.Windows.Forms.DataGridView searchStatusDgv;
        private System.Windows.Forms.Label searchLable;
        private System.Windows.Forms.Button config;
        private System.Windows.Forms.Button reset;
        private System.Windows.Forms.Button search;
        private System.Windows.Forms.Label latchedLable;
        private System.Windows.Forms.Timer workTimer;
        private System.Windows.Forms.CheckBox AllCheckBox;
        private System.Windows.Forms.Button helpBtn;
    }
}
