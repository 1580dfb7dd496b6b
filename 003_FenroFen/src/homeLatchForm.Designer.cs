namespace FenroFen
{
    partial class homeLatchForm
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
            this.HomeLatchDgv = new MyDataGridView.CollapseDataGridView();
            this.homeLatchStatusDgv = new System.Windows.Forms.DataGridView();
            this.workTimer = new System.Windows.Forms.Timer(this.components);
            this.setHomeLatchBtn = new System.Windows.Forms.Button();
            this.resetBtn = new System.Windows.Forms.Button();
            this.startBtn = new System.Windows.Forms.Button();
            this.stopBtn = new System.Windows.Forms.Button();
            this.setOrgBtn = new System.Windows.Forms.Button();
            this.clearBtn = new System.Windows.Forms.Button();
            this.helpBtn = new System.Windows.Forms.Button();
            ((System.ComponentModel.ISupportInitialize)(this.HomeLatchDgv)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.homeLatchStatusDgv)).BeginInit();
            this.SuspendLayout();
            // 
            // HomeLatchDgv
            // 
            this.HomeLatchDgv.AllowUserToAddRows = false;
            this.HomeLatchDgv.AllowUserToDeleteRows = false;
            this.HomeLatchDgv.BackgroundColor = System.Drawing.SystemColors.Control;
            this.HomeLatchDgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.HomeLatchDgv.Location = new System.Drawing.Point(0, 1);
            this.HomeLatchDgv.Name = "HomeLatchDgv";
            this.HomeLatchDgv.RowHeadersWidth = 20;
            this.HomeLatchDgv.RowTemplate.Height = 23;
            this.HomeLatchDgv.Size = new System.Drawing.Size(772, 375);
            this.HomeLatchDgv.TabIndex = 0;
            this.HomeLatchDgv.CellEnter += new System.Windows.Forms.DataGridViewCellEventHandler(this.HomeLatchDgv_CellEnter);
            this.HomeLatchDgv.CellValueChanged += new System.Windows.Forms.DataGridViewCellEventHandler(this.HomeLatchDgv_CellValueChanged);
            // 
            // homeLatchStatusDgv
            // 
            this.homeLatchStatusDgv.AllowUserToAddRows = false;
            this.homeLatchStatusDgv.AllowUserToDeleteRows = false;
            this.homeLatchStatusDgv.BackgroundColor = System.Drawing.SystemColors.Control;
            this.homeLatchStatusDgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.homeLatchStatusDgv.Enabled = false;
            this.homeLatchStatusDgv.Location = new System.Drawing.Point(0, 379);
            this.homeLatchStatusDgv.Name = "homeLatchStatusDgv";
            this.homeLatchStatusDgv.ReadOnly = true;
            this.homeLatchStatusDgv.RowHeadersWidth = 25;
            this.homeLatchStatusDgv.RowTemplate.Height = 23;
            this.homeLatchStatusDgv.Size = new System.Drawing.Size(772, 167);
            this.homeLatchStatusDgv.TabIndex = 1;
            // 
            // workTimer
            // 
            this.workTimer.Tick += new System.EventHandler(this.workTimer_Tick);
            // 
            // setHomeLatchBtn
            // 
            this.setHomeLatchBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.setHomeLatchBtn.Location = new System.Drawing.Point(779, 12);
            this.setHomeLatchBtn.Name = "setHomeLatchBtn";
            this.setHomeLatchBtn.Size = new System.Drawing.Size(101, 40);
            this.setHomeLatchBtn.TabIndex = 2;
            this.setHomeLatchBtn.Text = "配置锁存器";
            this.setHomeLatchBtn.UseVisualStyleBackColor = true;
            this.setHomeLatchBtn.Click += new System.EventHandler(this.setHomeLatchBtn_Click);
            // 
            // resetBtn
            // 
            this.resetBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.resetBtn.Location = new System.Drawing.Point(779, 58);
            this.resetBtn.Name = "resetBtn";
            this.resetBtn.Size = new System.Drawing.Size(101, 40);
            this.resetBtn.TabIndex = 2;
            this.resetBtn.Text = "复位锁存器";
            this.resetBtn.UseVisualStyleBackColor = true;
            this.resetBtn.Click += new System.EventHandler(this.resetBtn_Click);
            // 
            // startBtn
            // 
            this.startBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.startBtn.Location = new System.Drawing.Point(779, 104);
            this.startBtn.Name = "startBtn";
            this.startBtn.Size = new System.Drawing.Size(101, 40);
            this.startBtn.TabIndex = 2;
            this.startBtn.Text = "启动";
            this.startBtn.UseVisualStyleBackColor = true;
            this.startBtn.Click += new System.EventHandler(this.startBtn_Click);
            // 
            // stopBtn
            // 
            this.stopBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.stopBtn.Location = new System.Drawing.Point(779, 150);
            this.stopBtn.Name = "stopBtn";
            this.stopBtn.Size = new System.Drawing.Size(101, 40);
            this.stopBtn.TabIndex = 2;
            this.stopBtn.Text = "单轴停止";
            this.stopBtn.UseVisualStyleBackColor = true;
            this.stopBtn.Click += new System.EventHandler(this.stopBtn_Click);
            // 
            // setOrgBtn
            // 
            this.setOrgBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.setOrgBtn.Location = new System.Drawing.Point(779, 196);
            this.setOrgBtn.Name = "setOrgBtn";
            this.setOrgBtn.Size = new System.Drawing.Size(101, 40);
            this.setOrgBtn.TabIndex = 2;
            this.setOrgBtn.Text = "定位原点";
            this.setOrgBtn.UseVisualStyleBackColor = true;
            this.setOrgBtn.Click += new System.EventHandler(this.setOrgBtn_Click);
            // 
            // clearBtn
            // 
            this.clearBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.clearBtn.Location = new System.Drawing.Point(779, 242);
            this.clearBtn.Name = "clearBtn";
            this.clearBtn.Size = new System.Drawing.Size(101, 40);
            this.clearBtn.TabIndex = 2;
            this.clearBtn.Text = "计数器清零";
            this.clearBtn.UseVisualStyleBackColor = true;
            this.clearBtn.Click += new System.EventHandler(this.clearBtn_Click);
            // 
            // helpBtn
            // 
            this.helpBtn.BackColor = System.Drawing.SystemColors.Control;
            this.helpBtn.BackgroundImage = global::FenroFen.Properties.Resources.HelpS;
            this.helpBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom;
            this.helpBtn.Location = new System.Drawing.Point(886, 13);
            this.helpBtn.Name = "helpBtn";
            this.helpBtn.Size = new System.Drawing.Size(25, 25);
            this.helpBtn.TabIndex = 18;
            this.helpBtn.UseVisualStyleBackColor = false;
            this.helpBtn.Click += new System.EventHandler(this.helpBtn_Click);
            // 
            // homeLatchForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.helpBtn);
            this.Controls.Add(this.clearBtn);
            this.Controls.Add(this.setOrgBtn);
            this.Controls.Add(this.stopBtn);
            this.Controls.Add(this.startBtn);
            this.Controls.Add(this.resetBtn);
            this.Controls.Add(this.setHomeLatchBtn);
            this.Controls.Add(this.homeLatchStatusDgv);
            this.Controls.Add(this.HomeLatchDgv);
            this.Name = "homeLatchForm";
            this.Size = new System.Drawing.Size(914, 570);
            this.Load += new System.EventHandler(this.homeLatchForm_Load);
            ((System.ComponentModel.ISupportInitialize)(this.HomeLatchDgv)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.homeLatchStatusDgv)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private MyDataGridView.CollapseDataGridView HomeLatchDgv;
        private System.Windows.Forms.DataGridView homeLatchStatusDgv;
        private System.Windows.Forms.Timer workTimer;
        private System.Windows.Forms.Button setHomeLatchBtn;
        private System.Windows.Forms.Button resetBtn;
        private System.Windows.Forms.Button startBtn;
        private System.Windows.Forms.Button stopBtn;
        private System.Windows.Forms.Button setOrgBtn;
        private System.Windows.Forms.Button clearBtn;
        private System.Windows.Forms.Button helpBtn;
    }
}
