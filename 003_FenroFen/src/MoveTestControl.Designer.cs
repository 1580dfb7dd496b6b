using System;
using System.ComponentModel;
using System.Drawing;
using System.Threading;
using System.Windows.Forms;
using MyDataGridView;
using 雷赛运动控制器动态库使用;
namespace FenroFen
{
    partial class moveTestControl
    {
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle1 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle2 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle3 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle4 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle5 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle6 = new System.Windows.Forms.DataGridViewCellStyle();
            this.testControl = new System.Windows.Forms.TabControl();
            this.singleTab = new System.Windows.Forms.TabPage();
            this.helpBtn = new System.Windows.Forms.Button();
            this.scopePicS = new System.Windows.Forms.PictureBox();
            this.picShow = new System.Windows.Forms.GroupBox();
            this.XYcheckBox1 = new System.Windows.Forms.CheckBox();
            this.ATcheckBox1 = new System.Windows.Forms.CheckBox();
            this.PTcheckBox1 = new System.Windows.Forms.CheckBox();
            this.STcheckBox1 = new System.Windows.Forms.CheckBox();
            this.statusGroup = new System.Windows.Forms.GroupBox();
            this.saveBtn2 = new System.Windows.Forms.Button();
            this.cancelBtn = new System.Windows.Forms.Button();
            this.emgStop = new System.Windows.Forms.Button();
            this.setSpeedBtn = new System.Windows.Forms.Button();
            this.stopBtn = new System.Windows.Forms.Button();
            this.setPosBtn = new System.Windows.Forms.Button();
            this.clearBtn = new System.Windows.Forms.Button();
            this.singleStatusData = new System.Windows.Forms.DataGridView();
            this.testBtn = new System.Windows.Forms.Button();
            this.singleDataGridRight = new MyDataGridView.CollapseDataGridView();
            this.singleDataGridLeft = new MyDataGridView.CollapseDataGridView();
            this.multTab = new System.Windows.Forms.TabPage();
            this.helpBtns = new System.Windows.Forms.Button();
            this.scopePicM = new System.Windows.Forms.PictureBox();
            this.picShow2 = new System.Windows.Forms.GroupBox();
            this.XYcheckBox = new System.Windows.Forms.CheckBox();
            this.ATcheckBox = new System.Windows.Forms.CheckBox();
            this.PTcheckBox = new System.Windows.Forms.CheckBox();
            this.STcheckBox = new System.Windows.Forms.CheckBox();
            this.statusGroup2 = new System.Windows.Forms.GroupBox();
            this.saveBtn = new System.Windows.Forms.Button();
            this.cancelBtn2 = new System.Windows.Forms.Button();
            this.emgStop2 = new System.Windows.Forms.Button();
            this.mulitStopBtn = new System.Windows.Forms.Button();
            this.multiClearBtn = new System.Windows.Forms.Button();
            this.multiBtn = new System.Windows.Forms.Button();
            this.multiScope = new System.Windows.Forms.Button();
            this.MultiStatusData = new System.Windows.Forms.DataGridView();
            this.multiDataGridRight = new MyDataGridView.CollapseDataGridView();
            this.multiDataGridLeft = new MyDataGridView.CollapseDataGridView();
            this.workTimer = new System.Windows.Forms.Timer(this.components);
            this.testControl.SuspendLayout();
            this.singleTab.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.scopePicS)).BeginInit();
            this.picShow.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.singleStatusData)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.singleDataGridRight)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.singleDataGridLeft)).BeginInit();
            this.multTab.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.scopePicM)).BeginInit();
            this.picShow2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.MultiStatusData)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.multiDataGridRight)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.multiDataGridLeft)).BeginInit();
            this.SuspendLayout();
            // 
            // testControl
            // 
            this.testControl.Controls.Add(this.singleTab);
            this.testControl.Controls.Add(this.multTab);
            this.testControl.Location = new System.Drawing.Point(3, 0);
            this.testControl.Name = "testControl";
            this.testControl.SelectedIndex = 0;
            this.testControl.Size = new System.Drawing.Size(990, 625);
            this.testControl.TabIndex = 0;
            this.testControl.SelectedIndexChanged += new System.EventHandler(this.testControl_SelectedIndexChanged);
            // 
            // singleTab
            // 
            this.singleTab.BackColor = System.Drawing.SystemColors.Control;
            this.singleTab.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.singleTab.Controls.Add(this.helpBtn);
            this.singleTab.Controls.Add(this.scopePicS);
            this.singleTab.Controls.Add(this.picShow);
            this.singleTab.Controls.Add(this.statusGroup);
            this.singleTab.Controls.Add(this.saveBtn2);
            this.singleTab.Controls.Add(this.cancelBtn);
            this.singleTab.Controls.Add(this.emgStop);
            this.singleTab.Controls.Add(this.setSpeedBtn);
            this.singleTab.Controls.Add(this.stopBtn);
            this.singleTab.Controls.Add(this.setPosBtn);
            this.singleTab.Controls.Add(this.clearBtn);
            this.singleTab.Controls.Add(this.singleStatusData);
            this.singleTab.Controls.Add(this.testBtn);
            this.singleTab.Controls.Add(this.singleDataGridRight);
            this.singleTab.Controls.Add(this.singleDataGridLeft);
            this.singleTab.Location = new System.Drawing.Point(4, 21);
            this.singleTab.Name = "singleTab";
            this.singleTab.Padding = new System.Windows.Forms.Padding(3);
            this.singleTab.Size = new System.Drawing.Size(982, 600);
            this.singleTab.TabIndex = 0;
            this.singleTab.Text = "单轴运动";
            this.singleTab.Click += new System.EventHandler(this.singleTab_Click);
            // 
            // helpBtn
            // 
            this.helpBtn.BackColor = System.Drawing.SystemColors.Control;
            this.helpBtn.BackgroundImage = global::FenroFen.Properties.Resources.HelpS;
            this.helpBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom;
            this.helpBtn.Location = new System.Drawing.Point(951, 15);
            this.helpBtn.Name = "helpBtn";
            this.helpBtn.Size = new System.Drawing.Size(25, 25);
            this.helpBtn.TabIndex = 15;
            this.helpBtn.UseVisualStyleBackColor = false;
            this.helpBtn.Click += new System.EventHandler(this.helpBtn_Click);
            // 
            // scopePicS
            // 
            this.scopePicS.BackColor = System.Drawing.Color.Black;
            this.scopePicS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.scopePicS.Cursor = System.Windows.Forms.Cursors.NoMove2D;
            this.scopePicS.Location = new System.Drawing.Point(285, 398);
            this.scopePicS.Name = "scopePicS";
            this.scopePicS.Size = new System.Drawing.Size(216, 146);
            this.scopePicS.TabIndex = 12;
            this.scopePicS.TabStop = false;
            this.scopePicS.Visible = false;
            this.scopePicS.Paint += new System.Windows.Forms.PaintEventHandler(this.scopePicS_Paint);
            this.scopePicS.MouseDown += new System.Windows.Forms.MouseEventHandler(this.scopePicS_MouseDown);
            // 
            // picShow
            // 
            this.picShow.BackColor = System.Drawing.SystemColors.Control;
            this.picShow.Controls.Add(this.XYcheckBox1);
            this.picShow.Controls.Add(this.ATcheckBox1);
            this.picShow.Controls.Add(this.PTcheckBox1);
            this.picShow.Controls.Add(this.STcheckBox1);
            this.picShow.Location = new System.Drawing.Point(697, 307);
            this.picShow.Name = "picShow";
            this.picShow.Size = new System.Drawing.Size(230, 118);
            this.picShow.TabIndex = 14;
            this.picShow.TabStop = false;
            this.picShow.Text = "图形显示";
            this.picShow.Paint += new System.Windows.Forms.PaintEventHandler(this.picShow_Paint);
            // 
            // XYcheckBox1
            // 
            this.XYcheckBox1.AutoSize = true;
            this.XYcheckBox1.Location = new System.Drawing.Point(58, 90);
            this.XYcheckBox1.Name = "XYcheckBox1";
            this.XYcheckBox1.Size = new System.Drawing.Size(72, 16);
            this.XYcheckBox1.TabIndex = 3;
            this.XYcheckBox1.Text = "平面曲线";
            this.XYcheckBox1.UseVisualStyleBackColor = true;
            this.XYcheckBox1.Click += new System.EventHandler(this.XYcheckBox1_Click);
            // 
            // ATcheckBox1
            // 
            this.ATcheckBox1.AutoSize = true;
            this.ATcheckBox1.Location = new System.Drawing.Point(58, 68);
            this.ATcheckBox1.Name = "ATcheckBox1";
            this.ATcheckBox1.Size = new System.Drawing.Size(114, 16);
            this.ATcheckBox1.TabIndex = 4;
            this.ATcheckBox1.Text = "加速度-时间曲线";
            this.ATcheckBox1.UseVisualStyleBackColor = true;
            this.ATcheckBox1.Click += new System.EventHandler(this.ATcheckBox1_Click);
            // 
            // PTcheckBox1
            // 
            this.PTcheckBox1.AutoSize = true;
            this.PTcheckBox1.Location = new System.Drawing.Point(58, 46);
            this.PTcheckBox1.Name = "PTcheckBox1";
            this.PTcheckBox1.Size = new System.Drawing.Size(102, 16);
            this.PTcheckBox1.TabIndex = 1;
            this.PTcheckBox1.Text = "位置-时间曲线";
            this.PTcheckBox1.UseVisualStyleBackColor = true;
            this.PTcheckBox1.Click += new System.EventHandler(this.PTcheckBox1_Click);
            // 
            // STcheckBox1
            // 
            this.STcheckBox1.AutoSize = true;
            this.STcheckBox1.Location = new System.Drawing.Point(58, 24);
            this.STcheckBox1.Name = "STcheckBox1";
            this.STcheckBox1.Size = new System.Drawing.Size(102, 16);
            this.STcheckBox1.TabIndex = 2;
            this.STcheckBox1.Text = "速度-时间曲线";
            this.STcheckBox1.UseVisualStyleBackColor = true;
            this.STcheckBox1.Click += new System.EventHandler(this.STcheckBox1_Click);
            // 
            // statusGroup
            // 
            this.statusGroup.BackColor = System.Drawing.SystemColors.Control;
            this.statusGroup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.statusGroup.Location = new System.Drawing.Point(15, 330);
            this.statusGroup.Name = "statusGroup";
            this.statusGroup.Size = new System.Drawing.Size(650, 115);
            this.statusGroup.TabIndex = 13;
            this.statusGroup.TabStop = false;
            this.statusGroup.Text = "状态信号";
            this.statusGroup.Paint += new System.Windows.Forms.PaintEventHandler(this.statusGroup_Paint);
            // 
            // saveBtn2
            // 
            this.saveBtn2.Cursor = System.Windows.Forms.Cursors.Hand;
            this.saveBtn2.Location = new System.Drawing.Point(824, 512);
            this.saveBtn2.Name = "saveBtn2";
            this.saveBtn2.Size = new System.Drawing.Size(90, 40);
            this.saveBtn2.TabIndex = 11;
            this.saveBtn2.Text = "保存当前配置";
            this.saveBtn2.UseVisualStyleBackColor = true;
            this.saveBtn2.Click += new System.EventHandler(this.saveBtn2_Click);
            // 
            // cancelBtn
            // 
            this.cancelBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.cancelBtn.Location = new System.Drawing.Point(824, 553);
            this.cancelBtn.Name = "cancelBtn";
            this.cancelBtn.Size = new System.Drawing.Size(90, 40);
            this.cancelBtn.TabIndex = 10;
            this.cancelBtn.Text = "返回";
            this.cancelBtn.UseVisualStyleBackColor = true;
            this.cancelBtn.Click += new System.EventHandler(this.cancelBtn_Click);
            // 
            // emgStop
            // 
            this.emgStop.Cursor = System.Windows.Forms.Cursors.Hand;
            this.emgStop.Location = new System.Drawing.Point(824, 430);
            this.emgStop.Name = "emgStop";
            this.emgStop.Size = new System.Drawing.Size(90, 40);
            this.emgStop.TabIndex = 9;
            this.emgStop.Text = "紧急停止";
            this.emgStop.UseVisualStyleBackColor = true;
            this.emgStop.Click += new System.EventHandler(this.emgStop_Click);
            // 
            // setSpeedBtn
            // 
            this.setSpeedBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.setSpeedBtn.Location = new System.Drawing.Point(716, 512);
            this.setSpeedBtn.Name = "setSpeedBtn";
            this.setSpeedBtn.Size = new System.Drawing.Size(90, 40);
            this.setSpeedBtn.TabIndex = 8;
            this.setSpeedBtn.Text = "在线变速";
            this.setSpeedBtn.UseVisualStyleBackColor = true;
            this.setSpeedBtn.Click += new System.EventHandler(this.setSpeedBtn_Click);
            // 
            // stopBtn
            // 
            this.stopBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.stopBtn.Location = new System.Drawing.Point(716, 471);
            this.stopBtn.Name = "stopBtn";
            this.stopBtn.Size = new System.Drawing.Size(90, 40);
            this.stopBtn.TabIndex = 7;
            this.stopBtn.Text = "单轴停止";
            this.stopBtn.UseVisualStyleBackColor = true;
            this.stopBtn.Click += new System.EventHandler(this.stopBtn_Click);
            // 
            // setPosBtn
            // 
            this.setPosBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.setPosBtn.Location = new System.Drawing.Point(824, 471);
            this.setPosBtn.Name = "setPosBtn";
            this.setPosBtn.Size = new System.Drawing.Size(90, 40);
            this.setPosBtn.TabIndex = 5;
            this.setPosBtn.Text = "在线变位";
            this.setPosBtn.UseVisualStyleBackColor = true;
            this.setPosBtn.Click += new System.EventHandler(this.setPosBtn_Click);
            // 
            // clearBtn
            // 
            this.clearBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.clearBtn.Location = new System.Drawing.Point(716, 553);
            this.clearBtn.Name = "clearBtn";
            this.clearBtn.Size = new System.Drawing.Size(90, 40);
            this.clearBtn.TabIndex = 6;
            this.clearBtn.Text = "计数器清零";
            this.clearBtn.UseVisualStyleBackColor = true;
            this.clearBtn.Click += new System.EventHandler(this.clearBtn_Click);
            // 
            // singleStatusData
            // 
            this.singleStatusData.AllowUserToAddRows = false;
            this.singleStatusData.AllowUserToDeleteRows = false;
            this.singleStatusData.BackgroundColor = System.Drawing.SystemColors.Control;
            this.singleStatusData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.singleStatusData.Cursor = System.Windows.Forms.Cursors.Default;
            dataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight;
            dataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window;
            dataGridViewCellStyle1.Font = new System.Drawing.Font("SimSun", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            dataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText;
            dataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight;
            dataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText;
            dataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.False;
            this.singleStatusData.DefaultCellStyle = dataGridViewCellStyle1;
            this.singleStatusData.Location = new System.Drawing.Point(15, 470);
            this.singleStatusData.Name = "singleStatusData";
            this.singleStatusData.ReadOnly = true;
            this.singleStatusData.RowHeadersWidth = 20;
            this.singleStatusData.RowTemplate.Height = 23;
            this.singleStatusData.Size = new System.Drawing.Size(650, 113);
            this.singleStatusData.TabIndex = 4;
            // 
            // testBtn
            // 
            this.testBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.testBtn.Location = new System.Drawing.Point(716, 430);
            this.testBtn.Name = "testBtn";
            this.testBtn.Size = new System.Drawing.Size(90, 40);
            this.testBtn.TabIndex = 3;
            this.testBtn.Text = "启动";
            this.testBtn.UseVisualStyleBackColor = true;
            this.testBtn.Click += new System.EventHandler(this.testBtn_Click);
            // 
            // singleDataGridRight
            // 
            this.singleDataGridRight.AllowUserToAddRows = false;
            this.singleDataGridRight.AllowUserToDeleteRows = false;
            this.singleDataGridRight.BackgroundColor = System.Drawing.SystemColors.Control;
            this.singleDataGridRight.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            dataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight;
            dataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window;
            dataGridViewCellStyle2.Font = new System.Drawing.Font("SimSun", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            dataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText;
            dataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight;
            dataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText;
            dataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.False;
            this.singleDataGridRight.DefaultCellStyle = dataGridViewCellStyle2;
            this.singleDataGridRight.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter;
            this.singleDataGridRight.Location = new System.Drawing.Point(676, 15);
            this.singleDataGridRight.Name = "singleDataGridRight";
            this.singleDataGridRight.RowHeadersWidth = 20;
            this.singleDataGridRight.RowTemplate.Height = 23;
            this.singleDataGridRight.Size = new System.Drawing.Size(271, 286);
            this.singleDataGridRight.TabIndex = 1;
            this.singleDataGridRight.CellEnter += new System.Windows.Forms.DataGridViewCellEventHandler(this.singleDataGridRight_CellEnter);
            this.singleDataGridRight.CellValueChanged += new System.Windows.Forms.DataGridViewCellEventHandler(this.singleDataGridRight_CellValueChanged);
            // 
            // singleDataGridLeft
            // 
            this.singleDataGridLeft.AllowUserToAddRows = false;
            this.singleDataGridLeft.AllowUserToDeleteRows = false;
            this.singleDataGridLeft.BackgroundColor = System.Drawing.SystemColors.Control;
            this.singleDataGridLeft.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            dataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight;
            dataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window;
            dataGridViewCellStyle3.Font = new System.Drawing.Font("SimSun", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            dataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText;
            dataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight;
            dataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText;
            dataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.False;
            this.singleDataGridLeft.DefaultCellStyle = dataGridViewCellStyle3;
            this.singleDataGridLeft.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter;
            this.singleDataGridLeft.Location = new System.Drawing.Point(15, 15);
            this.singleDataGridLeft.Name = "singleDataGridLeft";
            this.singleDataGridLeft.RowHeadersWidth = 20;
            this.singleDataGridLeft.RowTemplate.Height = 23;
            this.singleDataGridLeft.Size = new System.Drawing.Size(650, 300);
            this.singleDataGridLeft.TabIndex = 0;
            this.singleDataGridLeft.CellClick += new System.Windows.Forms.DataGridViewCellEventHandler(this.singleDataGridLeft_CellClick);
            this.singleDataGridLeft.CellEnter += new System.Windows.Forms.DataGridViewCellEventHandler(this.singleDataGridLeft_CellEnter);
            this.singleDataGridLeft.CellFormatting += new System.Windows.Forms.DataGridViewCellFormattingEventHandler(this.singleDataGridLeft_CellFormatting);
            this.singleDataGridLeft.CellValueChanged += new System.Windows.Forms.DataGridViewCellEventHandler(this.singleDataGridLeft_CellValueChanged);
            // 
            // multTab
            // 
            this.multTab.BackColor = System.Drawing.SystemColors.Control;
            this.multTab.Controls.Add(this.helpBtns);
            this.multTab.Controls.Add(this.scopePicM);
            this.multTab.Controls.Add(this.picShow2);
            this.multTab.Controls.Add(this.statusGroup2);
            this.multTab.Controls.Add(this.saveBtn);
            this.multTab.Controls.Add(this.cancelBtn2);
            this.multTab.Controls.Add(this.emgStop2);
            this.multTab.Controls.Add(this.mulitStopBtn);
            this.multTab.Controls.Add(this.multiClearBtn);
            this.multTab.Controls.Add(this.multiBtn);
            this.multTab.Controls.Add(this.multiScope);
            this.multTab.Controls.Add(this.MultiStatusData);
            this.multTab.Controls.Add(this.multiDataGridRight);
            this.multTab.Controls.Add(this.multiDataGridLeft);
            this.multTab.Location = new System.Drawing.Point(4, 21);
            this.multTab.Name = "multTab";
            this.multTab.Padding = new System.Windows.Forms.Padding(3);
            this.multTab.Size = new System.Drawing.Size(982, 600);
            this.multTab.TabIndex = 1;
            this.multTab.Text = "多轴运动";
            // 
            // helpBtns
            // 
            this.helpBtns.BackColor = System.Drawing.SystemColors.Control;
            this.helpBtns.BackgroundImage = global::FenroFen.Properties.Resources.HelpS;
            this.helpBtns.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom;
            this.helpBtns.Location = new System.Drawing.Point(954, 15);
            this.helpBtns.Name = "helpBtns";
            this.helpBtns.Size = new System.Drawing.Size(25, 25);
            this.helpBtns.TabIndex = 17;
            this.helpBtns.UseVisualStyleBackColor = false;
            this.helpBtns.Click += new System.EventHandler(this.helpBtns_Click);
            // 
            // scopePicM
            // 
            this.scopePicM.BackColor = System.Drawing.Color.Black;
            this.scopePicM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.scopePicM.Cursor = System.Windows.Forms.Cursors.NoMove2D;
            this.scopePicM.Location = new System.Drawing.Point(266, 358);
            this.scopePicM.Name = "scopePicM";
            this.scopePicM.Size = new System.Drawing.Size(216, 146);
            this.scopePicM.TabIndex = 14;
            this.scopePicM.TabStop = false;
            this.scopePicM.Visible = false;
            this.scopePicM.Paint += new System.Windows.Forms.PaintEventHandler(this.scopePicM_Paint);
            this.scopePicM.MouseDown += new System.Windows.Forms.MouseEventHandler(this.scopePicM_MouseDown);
            // 
            // picShow2
            // 
            this.picShow2.BackColor = System.Drawing.SystemColors.Control;
            this.picShow2.Controls.Add(this.XYcheckBox);
            this.picShow2.Controls.Add(this.ATcheckBox);
            this.picShow2.Controls.Add(this.PTcheckBox);
            this.picShow2.Controls.Add(this.STcheckBox);
            this.picShow2.Location = new System.Drawing.Point(697, 338);
            this.picShow2.Name = "picShow2";
            this.picShow2.Size = new System.Drawing.Size(230, 117);
            this.picShow2.TabIndex = 16;
            this.picShow2.TabStop = false;
            this.picShow2.Text = "图形显示";
            this.picShow2.Paint += new System.Windows.Forms.PaintEventHandler(this.picShow2_Paint);
            // 
            // XYcheckBox
            // 
            this.XYcheckBox.AutoSize = true;
            this.XYcheckBox.Location = new System.Drawing.Point(56, 89);
            this.XYcheckBox.Name = "XYcheckBox";
            this.XYcheckBox.Size = new System.Drawing.Size(72, 16);
            this.XYcheckBox.TabIndex = 0;
            this.XYcheckBox.Text = "平面曲线";
            this.XYcheckBox.UseVisualStyleBackColor = true;
            this.XYcheckBox.Click += new System.EventHandler(this.XYcheckBox_Click);
            // 
            // ATcheckBox
            // 
            this.ATcheckBox.AutoSize = true;
            this.ATcheckBox.Location = new System.Drawing.Point(56, 67);
            this.ATcheckBox.Name = "ATcheckBox";
            this.ATcheckBox.Size = new System.Drawing.Size(114, 16);
            this.ATcheckBox.TabIndex = 0;
            this.ATcheckBox.Text = "加速度-时间曲线";
            this.ATcheckBox.UseVisualStyleBackColor = true;
            this.ATcheckBox.Click += new System.EventHandler(this.ATcheckBox_Click);
            // 
            // PTcheckBox
            // 
            this.PTcheckBox.AutoSize = true;
            this.PTcheckBox.Location = new System.Drawing.Point(56, 45);
            this.PTcheckBox.Name = "PTcheckBox";
            this.PTcheckBox.Size = new System.Drawing.Size(102, 16);
            this.PTcheckBox.TabIndex = 0;
            this.PTcheckBox.Text = "位置-时间曲线";
            this.PTcheckBox.UseVisualStyleBackColor = true;
            this.PTcheckBox.Click += new System.EventHandler(this.PTcheckBox_Click);
            // 
            // STcheckBox
            // 
            this.STcheckBox.AutoSize = true;
            this.STcheckBox.Location = new System.Drawing.Point(56, 22);
            this.STcheckBox.Name = "STcheckBox";
            this.STcheckBox.Size = new System.Drawing.Size(102, 16);
            this.STcheckBox.TabIndex = 0;
            this.STcheckBox.Text = "速度-时间曲线";
            this.STcheckBox.UseVisualStyleBackColor = true;
            this.STcheckBox.Click += new System.EventHandler(this.STcheckBox_Click);
            // 
            // statusGroup2
            // 
            this.statusGroup2.BackColor = System.Drawing.SystemColors.Control;
            this.statusGroup2.Location = new System.Drawing.Point(15, 330);
            this.statusGroup2.Name = "statusGroup2";
            this.statusGroup2.Size = new System.Drawing.Size(650, 115);
            this.statusGroup2.TabIndex = 15;
            this.statusGroup2.TabStop = false;
            this.statusGroup2.Text = "状态信号";
            this.statusGroup2.Paint += new System.Windows.Forms.PaintEventHandler(this.statusGroup2_Paint);
            // 
            // saveBtn
            // 
            this.saveBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.saveBtn.Location = new System.Drawing.Point(817, 501);
            this.saveBtn.Name = "saveBtn";
            this.saveBtn.Size = new System.Drawing.Size(90, 40);
            this.saveBtn.TabIndex = 13;
            this.saveBtn.Text = "保存当前配置";
            this.saveBtn.UseVisualStyleBackColor = true;
            this.saveBtn.Click += new System.EventHandler(this.saveBtn_Click);
            // 
            // cancelBtn2
            // 
            this.cancelBtn2.Cursor = System.Windows.Forms.Cursors.Hand;
            this.cancelBtn2.Location = new System.Drawing.Point(817, 541);
            this.cancelBtn2.Name = "cancelBtn2";
            this.cancelBtn2.Size = new System.Drawing.Size(90, 40);
            this.cancelBtn2.TabIndex = 12;
            this.cancelBtn2.Text = "返回";
            this.cancelBtn2.UseVisualStyleBackColor = true;
            this.cancelBtn2.Click += new System.EventHandler(this.cancelBtn_Click);
            // 
            // emgStop2
            // 
            this.emgStop2.Cursor = System.Windows.Forms.Cursors.Hand;
            this.emgStop2.Location = new System.Drawing.Point(817, 461);
            this.emgStop2.Name = "emgStop2";
            this.emgStop2.Size = new System.Drawing.Size(90, 40);
            this.emgStop2.TabIndex = 10;
            this.emgStop2.Text = "紧急停止";
            this.emgStop2.UseVisualStyleBackColor = true;
            this.emgStop2.Click += new System.EventHandler(this.emgStop_Click);
            // 
            // mulitStopBtn
            // 
            this.mulitStopBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.mulitStopBtn.Location = new System.Drawing.Point(718, 501);
            this.mulitStopBtn.Name = "mulitStopBtn";
            this.mulitStopBtn.Size = new System.Drawing.Size(90, 40);
            this.mulitStopBtn.TabIndex = 9;
            this.mulitStopBtn.Text = "单轴停止";
            this.mulitStopBtn.UseVisualStyleBackColor = true;
            this.mulitStopBtn.Click += new System.EventHandler(this.stopBtn_Click);
            // 
            // multiClearBtn
            // 
            this.multiClearBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.multiClearBtn.Location = new System.Drawing.Point(718, 541);
            this.multiClearBtn.Name = "multiClearBtn";
            this.multiClearBtn.Size = new System.Drawing.Size(90, 40);
            this.multiClearBtn.TabIndex = 7;
            this.multiClearBtn.Text = "计数器清零";
            this.multiClearBtn.UseVisualStyleBackColor = true;
            this.multiClearBtn.Click += new System.EventHandler(this.clearBtn_Click);
            // 
            // multiBtn
            // 
            this.multiBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.multiBtn.Location = new System.Drawing.Point(718, 461);
            this.multiBtn.Name = "multiBtn";
            this.multiBtn.Size = new System.Drawing.Size(90, 40);
            this.multiBtn.TabIndex = 5;
            this.multiBtn.Text = "启动";
            this.multiBtn.UseVisualStyleBackColor = true;
            this.multiBtn.Click += new System.EventHandler(this.multiBtn_Click);
            // 
            // multiScope
            // 
            this.multiScope.Location = new System.Drawing.Point(604, 567);
            this.multiScope.Name = "multiScope";
            this.multiScope.Size = new System.Drawing.Size(93, 25);
            this.multiScope.TabIndex = 4;
            this.multiScope.Text = "波形显示";
            this.multiScope.UseVisualStyleBackColor = true;
            this.multiScope.Visible = false;
            this.multiScope.Click += new System.EventHandler(this.multiScope_Click);
            // 
            // MultiStatusData
            // 
            this.MultiStatusData.AllowUserToAddRows = false;
            this.MultiStatusData.AllowUserToDeleteRows = false;
            this.MultiStatusData.BackgroundColor = System.Drawing.SystemColors.Control;
            this.MultiStatusData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            dataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight;
            dataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window;
            dataGridViewCellStyle4.Font = new System.Drawing.Font("SimSun", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            dataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText;
            dataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight;
            dataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText;
            dataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.False;
            this.MultiStatusData.DefaultCellStyle = dataGridViewCellStyle4;
            this.MultiStatusData.Location = new System.Drawing.Point(15, 470);
            this.MultiStatusData.Name = "MultiStatusData";
            this.MultiStatusData.ReadOnly = true;
            this.MultiStatusData.RowHeadersWidth = 20;
            this.MultiStatusData.RowTemplate.Height = 23;
            this.MultiStatusData.Size = new System.Drawing.Size(650, 113);
            this.MultiStatusData.TabIndex = 2;
            // 
            // multiDataGridRight
            // 
            this.multiDataGridRight.AllowUserToAddRows = false;
            this.multiDataGridRight.AllowUserToDeleteRows = false;
            this.multiDataGridRight.BackgroundColor = System.Drawing.SystemColors.Control;
            this.multiDataGridRight.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            dataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight;
            dataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window;
            dataGridViewCellStyle5.Font = new System.Drawing.Font("SimSun", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            dataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText;
            dataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight;
            dataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText;
            dataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.False;
            this.multiDataGridRight.DefaultCellStyle = dataGridViewCellStyle5;
            this.multiDataGridRight.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter;
            this.multiDataGridRight.Location = new System.Drawing.Point(675, 15);
            this.multiDataGridRight.MultiSelect = false;
            this.multiDataGridRight.Name = "multiDataGridRight";
            this.multiDataGridRight.RowHeadersWidth = 20;
            this.multiDataGridRight.RowTemplate.Height = 23;
            this.multiDataGridRight.Size = new System.Drawing.Size(275, 317);
            this.multiDataGridRight.TabIndex = 1;
            this.multiDataGridRight.CellEnter += new System.Windows.Forms.DataGridViewCellEventHandler(this.multiDataGridRight_CellEnter);
            this.multiDataGridRight.CellValueChanged += new System.Windows.Forms.DataGridViewCellEventHandler(this.multiDataGridRight_CellValueChanged);
            this.multiDataGridRight.CurrentCellDirtyStateChanged += new System.EventHandler(this.multiDataGridRight_CurrentCellDirtyStateChanged);
            this.multiDataGridRight.EditingControlShowing += new System.Windows.Forms.DataGridViewEditingControlShowingEventHandler(this.multiDataGridRight_EditingControlShowing);
            // 
            // multiDataGridLeft
            // 
            this.multiDataGridLeft.AllowUserToAddRows = false;
            this.multiDataGridLeft.AllowUserToDeleteRows = false;
            this.multiDataGridLeft.BackgroundColor = System.Drawing.SystemColors.Control;
            this.multiDataGridLeft.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            dataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight;
            dataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window;
            dataGridViewCellStyle6.Font = new System.Drawing.Font("SimSun", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            dataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText;
            dataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight;
            dataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText;
            dataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.False;
            this.multiDataGridLeft.DefaultCellStyle = dataGridViewCellStyle6;
            this.multiDataGridLeft.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter;
            this.multiDataGridLeft.Location = new System.Drawing.Point(15, 15);
            this.multiDataGridLeft.Name = "multiDataGridLeft";
            this.multiDataGridLeft.RowHeadersWidth = 20;
            this.multiDataGridLeft.RowTemplate.Height = 23;
            this.multiDataGridLeft.Size = new System.Drawing.Size(650, 300);
            this.multiDataGridLeft.TabIndex = 0;
            this.multiDataGridLeft.CellEnter += new System.Windows.Forms.DataGridViewCellEventHandler(this.multiDataGridLeft_CellEnter);
            this.multiDataGridLeft.CellFormatting += new System.Windows.Forms.DataGridViewCellFormattingEventHandler(this.multiDataGridLeft_CellFormatting);
            this.multiDataGridLeft.CellValueChanged += new System.Windows.Forms.DataGridViewCellEventHandler(this.multiDataGridLeft_CellValueChanged);
            // 
            // workTimer
            // 
            this.workTimer.Tick += new System.EventHandler(this.workTimer_Tick);
            // 
            // moveTestControl
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.testControl);
            this.Name = "moveTestControl";
            this.Size = new System.Drawing.Size(1000, 680);
            this.Load += new System.EventHandler(this.moveTestControl_Load);
            this.testControl.ResumeLayout(false);
            this.singleTab.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.scopePicS)).EndInit();
            this.picShow.ResumeLayout(false);
            this.picShow.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.singleStatusData)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.singleDataGridRight)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.singleDataGridLeft)).EndInit();
            this.multTab.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.scopePicM)).EndInit();
            this.picShow2.ResumeLayout(false);
            this.picShow2.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.MultiStatusData)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.multiDataGridRight)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.multiDataGridLeft)).EndInit();
            this.ResumeLayout(false);

        }
    }
}
