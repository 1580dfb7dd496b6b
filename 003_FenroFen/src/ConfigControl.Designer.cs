using System;
namespace FenroFen
{
    partial class configControl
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
            this.configTabControl = new System.Windows.Forms.TabControl();
            this.axisConfig = new System.Windows.Forms.TabPage();
            this.axisConfigLeft = new MyDataGridView.CollapseDataGridView();
            this.commonConfig = new System.Windows.Forms.TabPage();
            this.commonConfigLeft = new MyDataGridView.CollapseDataGridView();
            this.fileMenuStrip = new System.Windows.Forms.MenuStrip();
            this.mainToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.readFileToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.readCardToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.writeFileToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.writeCardToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.帮助ToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.使用帮助ToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.configTabControl.SuspendLayout();
            this.axisConfig.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.axisConfigLeft)).BeginInit();
            this.commonConfig.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.commonConfigLeft)).BeginInit();
            this.fileMenuStrip.SuspendLayout();
            this.SuspendLayout();
            // 
            // configTabControl
            // 
            this.configTabControl.Controls.Add(this.axisConfig);
            this.configTabControl.Controls.Add(this.commonConfig);
            this.configTabControl.Location = new System.Drawing.Point(3, 27);
            this.configTabControl.Name = "configTabControl";
            this.configTabControl.SelectedIndex = 0;
            this.configTabControl.Size = new System.Drawing.Size(1035, 556);
            this.configTabControl.TabIndex = 1;
            // 
            // axisConfig
            // 
            this.axisConfig.Controls.Add(this.axisConfigLeft);
            this.axisConfig.Location = new System.Drawing.Point(4, 21);
            this.axisConfig.Name = "axisConfig";
            this.axisConfig.Padding = new System.Windows.Forms.Padding(3);
            this.axisConfig.Size = new System.Drawing.Size(1027, 531);
            this.axisConfig.TabIndex = 0;
            this.axisConfig.Text = "轴配置";
            this.axisConfig.UseVisualStyleBackColor = true;
            // 
            // axisConfigLeft
            // 
            this.axisConfigLeft.AllowUserToAddRows = false;
            this.axisConfigLeft.AllowUserToDeleteRows = false;
            this.axisConfigLeft.AllowUserToResizeColumns = false;
            this.axisConfigLeft.AllowUserToResizeRows = false;
            this.axisConfigLeft.BackgroundColor = System.Drawing.SystemColors.HighlightText;
            this.axisConfigLeft.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing;
            this.axisConfigLeft.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter;
            this.axisConfigLeft.GridColor = System.Drawing.SystemColors.ControlText;
            this.axisConfigLeft.Location = new System.Drawing.Point(6, 6);
            this.axisConfigLeft.MultiSelect = false;
            this.axisConfigLeft.Name = "axisConfigLeft";
            this.axisConfigLeft.RowHeadersWidth = 20;
            this.axisConfigLeft.RowTemplate.Height = 23;
            this.axisConfigLeft.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect;
            this.axisConfigLeft.Size = new System.Drawing.Size(1015, 519);
            this.axisConfigLeft.TabIndex = 0;
            this.axisConfigLeft.CellEndEdit += new System.Windows.Forms.DataGridViewCellEventHandler(this.axisConfigLeft_CellEndEdit);
            this.axisConfigLeft.CellEnter += new System.Windows.Forms.DataGridViewCellEventHandler(this.axisConfigLeft_CellEnter);
            this.axisConfigLeft.CellFormatting += new System.Windows.Forms.DataGridViewCellFormattingEventHandler(this.axisConfigLeft_CellFormatting);
            this.axisConfigLeft.CellPainting += new System.Windows.Forms.DataGridViewCellPaintingEventHandler(this.axisConfigLeft_CellPainting);
            this.axisConfigLeft.CellValueChanged += new System.Windows.Forms.DataGridViewCellEventHandler(this.axisConfigLeft_CellValueChanged);
            this.axisConfigLeft.CurrentCellDirtyStateChanged += new System.EventHandler(this.axisConfigLeft_CurrentCellDirtyStateChanged);
            this.axisConfigLeft.Leave += new System.EventHandler(this.axisConfigLeft_Leave);
            // 
            // commonConfig
            // 
            this.commonConfig.Controls.Add(this.commonConfigLeft);
            this.commonConfig.Location = new System.Drawing.Point(4, 21);
            this.commonConfig.Name = "commonConfig";
            this.commonConfig.Padding = new System.Windows.Forms.Padding(3);
            this.commonConfig.Size = new System.Drawing.Size(1027, 531);
            this.commonConfig.TabIndex = 1;
            this.commonConfig.Text = "通用配置";
            this.commonConfig.UseVisualStyleBackColor = true;
            // 
            // commonConfigLeft
            // 
            this.commonConfigLeft.AllowUserToAddRows = false;
            this.commonConfigLeft.AllowUserToDeleteRows = false;
            this.commonConfigLeft.BackgroundColor = System.Drawing.SystemColors.Control;
            this.commonConfigLeft.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.commonConfigLeft.Location = new System.Drawing.Point(6, 0);
            this.commonConfigLeft.Name = "commonConfigLeft";
            this.commonConfigLeft.RowHeadersWidth = 20;
            this.commonConfigLeft.RowTemplate.Height = 23;
            this.commonConfigLeft.Size = new System.Drawing.Size(413, 460);
            this.commonConfigLeft.TabIndex = 0;
            this.commonConfigLeft.CellValueChanged += new System.Windows.Forms.DataGridViewCellEventHandler(this.commonConfigLeft_CellValueChanged);
            // 
            // fileMenuStrip
            // 
            this.fileMenuStrip.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.mainToolStripMenuItem,
            this.帮助ToolStripMenuItem});
            this.fileMenuStrip.Location = new System.Drawing.Point(0, 0);
            this.fileMenuStrip.Name = "fileMenuStrip";
            this.fileMenuStrip.Size = new System.Drawing.Size(1058, 24);
            this.fileMenuStrip.TabIndex = 2;
            this.fileMenuStrip.Text = "配置参数操作";
            // 
            // mainToolStripMenuItem
            // 
            this.mainToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.readFileToolStripMenuItem,
            this.readCardToolStripMenuItem,
            this.writeFileToolStripMenuItem,
            this.writeCardToolStripMenuItem});
            this.mainToolStripMenuItem.Name = "mainToolStripMenuItem";
            this.mainToolStripMenuItem.Size = new System.Drawing.Size(65, 20);
            this.mainToolStripMenuItem.Text = "参数配置";
            // 
            // readFileToolStripMenuItem
            // 
            this.readFileToolStripMenuItem.Name = "readFileToolStripMenuItem";
            this.readFileToolStripMenuItem.Size = new System.Drawing.Size(154, 22);
            this.readFileToolStripMenuItem.Text = "读取文件参数";
            this.readFileToolStripMenuItem.Click += new System.EventHandler(this.readFileToolStripMenuItem_Click);
            // 
            // readCardToolStripMenuItem
            // 
            this.readCardToolStripMenuItem.Name = "readCardToolStripMenuItem";
            this.readCardToolStripMenuItem.Size = new System.Drawing.Size(154, 22);
            this.readCardToolStripMenuItem.Text = "读取控制卡参数";
            this.readCardToolStripMenuItem.Click += new System.EventHandler(this.readCardToolStripMenuItem_Click);
            // 
            // writeFileToolStripMenuItem
            // 
            this.writeFileToolStripMenuItem.Name = "writeFileToolStripMenuItem";
            this.writeFileToolStripMenuItem.Size = new System.Drawing.Size(154, 22);
            this.writeFileToolStripMenuItem.Text = "参数写入文件";
            this.writeFileToolStripMenuItem.Click += new System.EventHandler(this.writeFileToolStripMenuItem_Click);
            // 
            // writeCardToolStripMenuItem
            // 
            this.writeCardToolStripMenuItem.Name = "writeCardToolStripMenuItem";
            this.writeCardToolStripMenuItem.Size = new System.Drawing.Size(154, 22);
            this.writeCardToolStripMenuItem.Text = "参数写入控制卡";
            this.writeCardToolStripMenuItem.Click += new System.EventHandler(this.writeCardToolStripMenuItem_Click);
            // 
            // 帮助ToolStripMenuItem
            // 
            this.帮助ToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.使用帮助ToolStripMenuItem});
            this.帮助ToolStripMenuItem.Name = "帮助ToolStripMenuItem";
            this.帮助ToolStripMenuItem.Size = new System.Drawing.Size(41, 20);
            this.帮助ToolStripMenuItem.Text = "帮助";
            this.帮助ToolStripMenuItem.Click += new System.EventHandler(this.帮助ToolStripMenuItem_Click);
            // 
            // 使用帮助ToolStripMenuItem
            // 
            this.使用帮助ToolStripMenuItem.Name = "使用帮助ToolStripMenuItem";
            this.使用帮助ToolStripMenuItem.Size = new System.Drawing.Size(152, 22);
            this.使用帮助ToolStripMenuItem.Text = "使用帮助";
            this.使用帮助ToolStripMenuItem.Click += new System.EventHandler(this.使用帮助ToolStripMenuItem_Click);
            // 
            // configControl
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.configTabControl);
            this.Controls.Add(this.fileMenuStrip);
            this.Name = "configControl";
            this.Size = new System.Drawing.Size(1058, 586);
            this.Load += new System.EventHandler(this.configControl_Load);
            this.configTabControl.ResumeLayout(false);
            this.axisConfig.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.axisConfigLeft)).EndInit();
            this.commonConfig.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.commonConfigLeft)).EndInit();
            this.fileMenuStrip.ResumeLayout(false);
            this.fileMenuStrip.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion
        private System.Windows.Forms.TabControl configTabControl;
        private System.Windows.Forms.TabPage axisConfig;
        private System.Windows.Forms.TabPage commonConfig;
        private MyDataGridView.CollapseDataGridView axisConfigLeft;
        private MyDataGridView.CollapseDataGridView commonConfigLeft;
        private System.Windows.Forms.MenuStrip fileMenuStrip;
        private System.Windows.Forms.ToolStripMenuItem mainToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem readFileToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem readCardToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem writeFileToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem writeCardToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem 帮助ToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem 使用帮助ToolStripMenuItem;
    }
}
