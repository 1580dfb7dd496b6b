namespace FenroFen
{
    partial class handTest
    {
        private System.ComponentModel.IContainer components = null;

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.handDataGridView = new MyDataGridView.CollapseDataGridView();
            this.startBtn = new System.Windows.Forms.Button();
            this.stopBtn = new System.Windows.Forms.Button();
            this.clearBtn = new System.Windows.Forms.Button();
            this.statusGroup = new System.Windows.Forms.GroupBox();
            this.label1 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.tips = new System.Windows.Forms.Label();
            this.workTimer = new System.Windows.Forms.Timer(this.components);
            this.helpBtn = new System.Windows.Forms.Button();
            ((System.ComponentModel.ISupportInitialize)(this.handDataGridView)).BeginInit();
            this.SuspendLayout();
            // 
            // handDataGridView
            // 
            this.handDataGridView.AllowUserToAddRows = false;
            this.handDataGridView.AllowUserToDeleteRows = false;
            this.handDataGridView.BackgroundColor = System.Drawing.SystemColors.Control;
            this.handDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.handDataGridView.Location = new System.Drawing.Point(509, 23);
            this.handDataGridView.MultiSelect = false;
            this.handDataGridView.Name = "handDataGridView";
            this.handDataGridView.RowHeadersWidth = 20;
            this.handDataGridView.RowTemplate.Height = 23;
            this.handDataGridView.Size = new System.Drawing.Size(253, 376);
            this.handDataGridView.TabIndex = 0;
            this.handDataGridView.CellEnter += new System.Windows.Forms.DataGridViewCellEventHandler(this.handDataGridView_CellEnter);
            this.handDataGridView.CellValueChanged += new System.Windows.Forms.DataGridViewCellEventHandler(this.handDataGridView_CellValueChanged);
            // 
            // startBtn
            // 
            this.startBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.startBtn.Location = new System.Drawing.Point(480, 405);
            this.startBtn.Name = "startBtn";
            this.startBtn.Size = new System.Drawing.Size(96, 48);
            this.startBtn.TabIndex = 1;
            this.startBtn.Text = "启动";
            this.startBtn.UseVisualStyleBackColor = true;
            this.startBtn.Click += new System.EventHandler(this.startBtn_Click);
            // 
            // stopBtn
            // 
            this.stopBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.stopBtn.Location = new System.Drawing.Point(576, 405);
            this.stopBtn.Name = "stopBtn";
            this.stopBtn.Size = new System.Drawing.Size(96, 48);
            this.stopBtn.TabIndex = 1;
            this.stopBtn.Text = "停止";
            this.stopBtn.UseVisualStyleBackColor = true;
            this.stopBtn.Click += new System.EventHandler(this.stopBtn_Click);
            // 
            // clearBtn
            // 
            this.clearBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.clearBtn.Location = new System.Drawing.Point(672, 405);
            this.clearBtn.Name = "clearBtn";
            this.clearBtn.Size = new System.Drawing.Size(96, 48);
            this.clearBtn.TabIndex = 1;
            this.clearBtn.Text = "计数器清零";
            this.clearBtn.UseVisualStyleBackColor = true;
            this.clearBtn.Click += new System.EventHandler(this.clearBtn_Click);
            // 
            // statusGroup
            // 
            this.statusGroup.BackColor = System.Drawing.SystemColors.Control;
            this.statusGroup.Font = new System.Drawing.Font("SimSun", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.statusGroup.Location = new System.Drawing.Point(39, 28);
            this.statusGroup.Name = "statusGroup";
            this.statusGroup.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.statusGroup.Size = new System.Drawing.Size(441, 371);
            this.statusGroup.TabIndex = 2;
            this.statusGroup.TabStop = false;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(48, 13);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(53, 12);
            this.label1.TabIndex = 3;
            this.label1.Text = "轴号选择";
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(126, 13);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(53, 12);
            this.label2.TabIndex = 4;
            this.label2.Text = "运动状态";
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(199, 13);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(53, 12);
            this.label3.TabIndex = 5;
            this.label3.Text = "当前位置";
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(328, 13);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(53, 12);
            this.label4.TabIndex = 6;
            this.label4.Text = "手轮倍率";
            // 
            // tips
            // 
            this.tips.AutoSize = true;
            this.tips.Location = new System.Drawing.Point(37, 419);
            this.tips.Name = "tips";
            this.tips.Size = new System.Drawing.Size(329, 12);
            this.tips.TabIndex = 7;
            this.tips.Text = "注：手轮倍率负值表示与手轮默认方向相反，范围[-100,100]";
            // 
            // workTimer
            // 
            this.workTimer.Tick += new System.EventHandler(this.workTimer_Tick);
            // 
            // helpBtn
            // 
            this.helpBtn.BackColor = System.Drawing.SystemColors.Control;
            this.helpBtn.BackgroundImage = global::FenroFen.Properties.Resources.HelpS;
            this.helpBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom;
            this.helpBtn.Location = new System.Drawing.Point(935, 13);
            this.helpBtn.Name = "helpBtn";
            this.helpBtn.Size = new System.Drawing.Size(25, 25);
            this.helpBtn.TabIndex = 18;
            this.helpBtn.UseVisualStyleBackColor = false;
            this.helpBtn.Click += new System.EventHandler(this.helpBtn_Click);
            // 
            // handTest
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.AutoSize = true;
            this.Controls.Add(this.helpBtn);
            this.Controls.Add(this.tips);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.statusGroup);
            this.Controls.Add(this.clearBtn);
            this.Controls.Add(this.stopBtn);
            this.Controls.Add(this.startBtn);
            this.Controls.Add(this.handDataGridView);
            this.Name = "handTest";
            this.Size = new System.Drawing.Size(980, 467);
            this.Load += new System.EventHandler(this.handTest_Load);
            ((System.ComponentModel.ISupportInitialize)(this.handDataGridView)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private MyDataGridView.CollapseDataGridView handDataGridView;
        private System.Windows.Forms.Button startBtn;
        private System.Windows.Forms.Button stopBtn;
        private System.Windows.Forms.Button clearBtn;
        private System.Windows.Forms.GroupBox statusGroup;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label tips;
        private System.Windows.Forms.Timer workTimer;
        private System.Windows.Forms.Button helpBtn;
    }
}
