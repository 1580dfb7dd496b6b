namespace FenroFen
{
    partial class contiMoveTestControl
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
            this.axisGroup = new System.Windows.Forms.GroupBox();
            this.contiDataGrid = new System.Windows.Forms.DataGridView();
            this.addBtn = new System.Windows.Forms.Button();
            this.deleteBtn = new System.Windows.Forms.Button();
            this.clearBtn = new System.Windows.Forms.Button();
            this.startBtn = new System.Windows.Forms.Button();
            this.stopBtn = new System.Windows.Forms.Button();
            this.label5 = new System.Windows.Forms.Label();
            this.label6 = new System.Windows.Forms.Label();
            this.typeCombo = new System.Windows.Forms.ComboBox();
            this.typeColumn = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.param1Column = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.param2Column = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.param3Column = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.param4Column = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.param5Column = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.param6Column = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.speedColumn = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.accColumn = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.decColumn = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.startSpeedColumn = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.stopSpeedColumn = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.dirColumn = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.posiModeColumn = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.leadColumn = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.pinColumn = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.timeColumn = new System.Windows.Forms.DataGridViewTextBoxColumn();
            ((System.ComponentModel.ISupportInitialize)(this.contiDataGrid)).BeginInit();
            this.SuspendLayout();
            // 
            // axisGroup
            // 
            this.axisGroup.Location = new System.Drawing.Point(6, 6);
            this.axisGroup.Name = "axisGroup";
            this.axisGroup.Size = new System.Drawing.Size(340, 55);
            this.axisGroup.TabIndex = 0;
            this.axisGroup.TabStop = false;
            this.axisGroup.Text = "插补轴选择";
            // 
            // contiDataGrid
            // 
            this.contiDataGrid.AllowUserToAddRows = false;
            this.contiDataGrid.AllowUserToDeleteRows = false;
            this.contiDataGrid.AllowUserToResizeRows = false;
            this.contiDataGrid.BackgroundColor = System.Drawing.SystemColors.HighlightText;
            this.contiDataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.contiDataGrid.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
            this.typeColumn,
            this.param1Column,
            this.param2Column,
            this.param3Column,
            this.param4Column,
            this.param5Column,
            this.param6Column,
            this.speedColumn,
            this.accColumn,
            this.decColumn,
            this.startSpeedColumn,
            this.stopSpeedColumn,
            this.dirColumn,
            this.posiModeColumn,
            this.leadColumn,
            this.pinColumn,
            this.timeColumn});
            this.contiDataGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter;
            this.contiDataGrid.Location = new System.Drawing.Point(6, 70);
            this.contiDataGrid.MultiSelect = false;
            this.contiDataGrid.Name = "contiDataGrid";
            this.contiDataGrid.RowHeadersWidth = 20;
            this.contiDataGrid.RowTemplate.Height = 23;
            this.contiDataGrid.Size = new System.Drawing.Size(950, 350);
            this.contiDataGrid.TabIndex = 3;
            this.contiDataGrid.CellValueChanged += new System.Windows.Forms.DataGridViewCellEventHandler(this.contiDataGrid_CellValueChanged);
            // 
            // typeColumn
            // 
            this.typeColumn.HeaderText = "插补类型";
            this.typeColumn.Name = "typeColumn";
            this.typeColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.typeColumn.ReadOnly = true;
            this.typeColumn.Width = 80;
            // 
            // param1Column
            // 
            this.param1Column.HeaderText = "参数1";
            this.param1Column.Name = "param1Column";
            this.param1Column.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.param1Column.Width = 55;
            // 
            // param2Column
            // 
            this.param2Column.HeaderText = "参数2";
            this.param2Column.Name = "param2Column";
            this.param2Column.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.param2Column.Width = 55;
            // 
            // param3Column
            // 
            this.param3Column.HeaderText = "参数3";
            this.param3Column.Name = "param3Column";
            this.param3Column.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.param3Column.Width = 55;
            // 
            // param4Column
            // 
            this.param4Column.HeaderText = "参数4";
            this.param4Column.Name = "param4Column";
            this.param4Column.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.param4Column.Width = 55;
            // 
            // param5Column
            // 
            this.param5Column.HeaderText = "参数5";
            this.param5Column.Name = "param5Column";
            this.param5Column.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.param5Column.Width = 55;
            // 
            // param6Column
            // 
            this.param6Column.HeaderText = "参数6";
            this.param6Column.Name = "param6Column";
            this.param6Column.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.param6Column.Width = 55;
            // 
            // speedColumn
            // 
            this.speedColumn.HeaderText = "速度(p/s)";
            this.speedColumn.Name = "speedColumn";
            this.speedColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.speedColumn.Width = 60;
            // 
            // accColumn
            // 
            this.accColumn.HeaderText = "加速时间(s)";
            this.accColumn.Name = "accColumn";
            this.accColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.accColumn.Width = 60;
            // 
            // decColumn
            // 
            this.decColumn.HeaderText = "减速时间(s)";
            this.decColumn.Name = "decColumn";
            this.decColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.decColumn.Width = 60;
            // 
            // startSpeedColumn
            // 
            this.startSpeedColumn.HeaderText = "起始速度";
            this.startSpeedColumn.Name = "startSpeedColumn";
            this.startSpeedColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.startSpeedColumn.Width = 55;
            // 
            // stopSpeedColumn
            // 
            this.stopSpeedColumn.HeaderText = "停止速度";
            this.stopSpeedColumn.Name = "stopSpeedColumn";
            this.stopSpeedColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.stopSpeedColumn.Width = 55;
            // 
            // dirColumn
            // 
            this.dirColumn.HeaderText = "方向/电平";
            this.dirColumn.Name = "dirColumn";
            this.dirColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dirColumn.Width = 55;
            // 
            // posiModeColumn
            // 
            this.posiModeColumn.HeaderText = "坐标模式";
            this.posiModeColumn.Name = "posiModeColumn";
            this.posiModeColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.posiModeColumn.Width = 55;
            // 
            // leadColumn
            // 
            this.leadColumn.HeaderText = "螺距";
            this.leadColumn.Name = "leadColumn";
            this.leadColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.leadColumn.Width = 45;
            // 
            // pinColumn
            // 
            this.pinColumn.HeaderText = "输出口";
            this.pinColumn.Name = "pinColumn";
            this.pinColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.pinColumn.Width = 45;
            // 
            // timeColumn
            // 
            this.timeColumn.HeaderText = "时间(ms)";
            this.timeColumn.Name = "timeColumn";
            this.timeColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.timeColumn.Width = 55;
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.Location = new System.Drawing.Point(6, 432);
            this.label6.Name = "label6";
            this.label6.TabIndex = 17;
            this.label6.Text = "插补类型";
            // 
            // typeCombo
            // 
            this.typeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.typeCombo.Location = new System.Drawing.Point(70, 428);
            this.typeCombo.Name = "typeCombo";
            this.typeCombo.Size = new System.Drawing.Size(100, 20);
            this.typeCombo.TabIndex = 18;
            // 
            // addBtn
            // 
            this.addBtn.Location = new System.Drawing.Point(6, 460);
            this.addBtn.Name = "addBtn";
            this.addBtn.Size = new System.Drawing.Size(75, 23);
            this.addBtn.TabIndex = 4;
            this.addBtn.Text = "添加";
            this.addBtn.UseVisualStyleBackColor = true;
            this.addBtn.Click += new System.EventHandler(this.addBtn_Click);
            // 
            // deleteBtn
            // 
            this.deleteBtn.Location = new System.Drawing.Point(90, 460);
            this.deleteBtn.Name = "deleteBtn";
            this.deleteBtn.Size = new System.Drawing.Size(75, 23);
            this.deleteBtn.TabIndex = 5;
            this.deleteBtn.Text = "删除";
            this.deleteBtn.UseVisualStyleBackColor = true;
            this.deleteBtn.Click += new System.EventHandler(this.deleteBtn_Click);
            // 
            // clearBtn
            // 
            this.clearBtn.Location = new System.Drawing.Point(174, 460);
            this.clearBtn.Name = "clearBtn";
            this.clearBtn.Size = new System.Drawing.Size(75, 23);
            this.clearBtn.TabIndex = 6;
            this.clearBtn.Text = "清空";
            this.clearBtn.UseVisualStyleBackColor = true;
            this.clearBtn.Click += new System.EventHandler(this.clearBtn_Click);
            // 
            // startBtn
            // 
            this.startBtn.Location = new System.Drawing.Point(300, 460);
            this.startBtn.Name = "startBtn";
            this.startBtn.Size = new System.Drawing.Size(75, 23);
            this.startBtn.TabIndex = 7;
            this.startBtn.Text = "启动";
            this.startBtn.UseVisualStyleBackColor = true;
            this.startBtn.Click += new System.EventHandler(this.startBtn_Click);
            // 
            // stopBtn
            // 
            this.stopBtn.Location = new System.Drawing.Point(384, 460);
            this.stopBtn.Name = "stopBtn";
            this.stopBtn.Size = new System.Drawing.Size(75, 23);
            this.stopBtn.TabIndex = 8;
            this.stopBtn.Text = "停止";
            this.stopBtn.UseVisualStyleBackColor = true;
            this.stopBtn.Click += new System.EventHandler(this.stopBtn_Click);
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Location = new System.Drawing.Point(6, 500);
            this.label5.Name = "label5";
            this.label5.TabIndex = 9;
            this.label5.Text = "直线插补：参数1~6为各插补轴终点；圆弧插补：参数1、2为终点，参数3、4为圆心；螺旋插补：另以参数5为第三轴终点。坐标模式 0相对 1绝对；方向 0顺时针 1逆时针；IO输出时方向列为输出电平";
            // 
            // contiMoveTestControl
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.axisGroup);
            this.Controls.Add(this.contiDataGrid);
            this.Controls.Add(this.addBtn);
            this.Controls.Add(this.deleteBtn);
            this.Controls.Add(this.clearBtn);
            this.Controls.Add(this.startBtn);
            this.Controls.Add(this.stopBtn);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.label6);
            this.Controls.Add(this.typeCombo);
            this.Name = "contiMoveTestControl";
            this.Size = new System.Drawing.Size(1000, 630);
            this.Load += new System.EventHandler(this.contiMoveTestControl_Load);
            ((System.ComponentModel.ISupportInitialize)(this.contiDataGrid)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.GroupBox axisGroup;
        private System.Windows.Forms.DataGridView contiDataGrid;
        private System.Windows.Forms.Button addBtn;
        private System.Windows.Forms.Button deleteBtn;
        private System.Windows.Forms.Button clearBtn;
        private System.Windows.Forms.Button startBtn;
        private System.Windows.Forms.Button stopBtn;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.ComboBox typeCombo;
        private System.Windows.Forms.DataGridViewTextBoxColumn typeColumn;
        private System.Windows.Forms.DataGridViewTextBoxColumn param1Column;
        private System.Windows.Forms.DataGridViewTextBoxColumn param2Column;
        private System.Windows.Forms.DataGridViewTextBoxColumn param3Column;
        private System.Windows.Forms.DataGridViewTextBoxColumn param4Column;
        private System.Windows.Forms.DataGridViewTextBoxColumn param5Column;
        private System.Windows.Forms.DataGridViewTextBoxColumn param6Column;
        private System.Windows.Forms.DataGridViewTextBoxColumn speedColumn;
        private System.Windows.Forms.DataGridViewTextBoxColumn accColumn;
        private System.Windows.Forms.DataGridViewTextBoxColumn decColumn;
        private System.Windows.Forms.DataGridViewTextBoxColumn startSpeedColumn;
        private System.Windows.Forms.DataGridViewTextBoxColumn stopSpeedColumn;
        private System.Windows.Forms.DataGridViewTextBoxColumn dirColumn;
        private System.Windows.Forms.DataGridViewTextBoxColumn posiModeColumn;
        private System.Windows.Forms.DataGridViewTextBoxColumn leadColumn;
        private System.Windows.Forms.DataGridViewTextBoxColumn pinColumn;
        private System.Windows.Forms.DataGridViewTextBoxColumn timeColumn;
    }
}
