namespace FenroFen
{
    partial class compareDouDim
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
        /// 设计器支持所需的方法 - 不要修改
        /// 使用代码编辑器修改此方法的内容。
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.selectXposTextBox = new System.Windows.Forms.TextBox();
            this.label5 = new System.Windows.Forms.Label();
            this.comXposText = new System.Windows.Forms.TextBox();
            this.label4 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.curXposText = new System.Windows.Forms.TextBox();
            this.xStatusPic = new System.Windows.Forms.PictureBox();
            this.label2 = new System.Windows.Forms.Label();
            this.label1 = new System.Windows.Forms.Label();
            this.axisXcombo = new System.Windows.Forms.ComboBox();
            this.groupBox2 = new System.Windows.Forms.GroupBox();
            this.selectYposTextBox = new System.Windows.Forms.TextBox();
            this.label6 = new System.Windows.Forms.Label();
            this.comYposText = new System.Windows.Forms.TextBox();
            this.label7 = new System.Windows.Forms.Label();
            this.label8 = new System.Windows.Forms.Label();
            this.curYposText = new System.Windows.Forms.TextBox();
            this.yStatusPic = new System.Windows.Forms.PictureBox();
            this.label9 = new System.Windows.Forms.Label();
            this.label10 = new System.Windows.Forms.Label();
            this.axisYcombo = new System.Windows.Forms.ComboBox();
            this.groupBox3 = new System.Windows.Forms.GroupBox();
            this.TurnSpeedTextBox = new System.Windows.Forms.TextBox();
            this.accTime = new System.Windows.Forms.TextBox();
            this.label18 = new System.Windows.Forms.Label();
            this.label17 = new System.Windows.Forms.Label();
            this.moveSpeedTextBox = new System.Windows.Forms.TextBox();
            this.label16 = new System.Windows.Forms.Label();
            this.moveTypeCombo = new System.Windows.Forms.ComboBox();
            this.cmpSourceCombo = new System.Windows.Forms.ComboBox();
            this.label15 = new System.Windows.Forms.Label();
            this.outputStatus = new System.Windows.Forms.PictureBox();
            this.outPutCombox = new System.Windows.Forms.ComboBox();
            this.label14 = new System.Windows.Forms.Label();
            this.runnedPointTextBox = new System.Windows.Forms.TextBox();
            this.remainPointTextBox = new System.Windows.Forms.TextBox();
            this.label13 = new System.Windows.Forms.Label();
            this.label12 = new System.Windows.Forms.Label();
            this.label11 = new System.Windows.Forms.Label();
            this.drawParaBtn = new System.Windows.Forms.Button();
            this.startBtn = new System.Windows.Forms.Button();
            this.deletePointBtn = new System.Windows.Forms.Button();
            this.stopBtn = new System.Windows.Forms.Button();
            this.clearBtn = new System.Windows.Forms.Button();
            this.groupBox4 = new System.Windows.Forms.GroupBox();
            this.workTimer = new System.Windows.Forms.Timer(this.components);
            this.comScopePic = new System.Windows.Forms.PictureBox();
            this.helpBtn = new System.Windows.Forms.Button();
            this.groupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xStatusPic)).BeginInit();
            this.groupBox2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.yStatusPic)).BeginInit();
            this.groupBox3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.outputStatus)).BeginInit();
            this.groupBox4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.comScopePic)).BeginInit();
            this.SuspendLayout();
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.selectXposTextBox);
            this.groupBox1.Controls.Add(this.label5);
            this.groupBox1.Controls.Add(this.comXposText);
            this.groupBox1.Controls.Add(this.label4);
            this.groupBox1.Controls.Add(this.label3);
            this.groupBox1.Controls.Add(this.curXposText);
            this.groupBox1.Controls.Add(this.xStatusPic);
            this.groupBox1.Controls.Add(this.label2);
            this.groupBox1.Controls.Add(this.label1);
            this.groupBox1.Controls.Add(this.axisXcombo);
            this.groupBox1.Location = new System.Drawing.Point(694, 6);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(94, 223);
            this.groupBox1.TabIndex = 0;
            this.groupBox1.TabStop = false;
            this.groupBox1.Text = "X轴信息";
            // 
            // selectXposTextBox
            // 
            this.selectXposTextBox.Location = new System.Drawing.Point(9, 190);
            this.selectXposTextBox.Name = "selectXposTextBox";
            this.selectXposTextBox.ReadOnly = true;
            this.selectXposTextBox.Size = new System.Drawing.Size(71, 21);
            this.selectXposTextBox.TabIndex = 9;
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Location = new System.Drawing.Point(9, 175);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(65, 12);
            this.label5.TabIndex = 8;
            this.label5.Text = "操作点位置";
            // 
            // comXposText
            // 
            this.comXposText.Location = new System.Drawing.Point(9, 146);
            this.comXposText.Name = "comXposText";
            this.comXposText.ReadOnly = true;
            this.comXposText.Size = new System.Drawing.Size(71, 21);
            this.comXposText.TabIndex = 7;
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(9, 130);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(77, 12);
            this.label4.TabIndex = 6;
            this.label4.Text = "当前比较位置";
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(8, 82);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(77, 12);
            this.label3.TabIndex = 5;
            this.label3.Text = "当前运动位置";
            // 
            // curXposText
            // 
            this.curXposText.Location = new System.Drawing.Point(9, 99);
            this.curXposText.Name = "curXposText";
            this.curXposText.ReadOnly = true;
            this.curXposText.Size = new System.Drawing.Size(71, 21);
            this.curXposText.TabIndex = 4;
            // 
            // xStatusPic
            // 
            this.xStatusPic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom;
            this.xStatusPic.Location = new System.Drawing.Point(65, 59);
            this.xStatusPic.Name = "xStatusPic";
            this.xStatusPic.Size = new System.Drawing.Size(15, 15);
            this.xStatusPic.TabIndex = 3;
            this.xStatusPic.TabStop = false;
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(10, 61);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(53, 12);
            this.label2.TabIndex = 2;
            this.label2.Text = "运动状态";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(8, 17);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(53, 12);
            this.label1.TabIndex = 1;
            this.label1.Text = "比较轴号";
            // 
            // axisXcombo
            // 
            this.axisXcombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.axisXcombo.FormattingEnabled = true;
            this.axisXcombo.Location = new System.Drawing.Point(9, 34);
            this.axisXcombo.Name = "axisXcombo";
            this.axisXcombo.Size = new System.Drawing.Size(71, 20);
            this.axisXcombo.TabIndex = 0;
            this.axisXcombo.SelectedIndexChanged += new System.EventHandler(this.axisXcombo_SelectedIndexChanged);
            // 
            // groupBox2
            // 
            this.groupBox2.Controls.Add(this.selectYposTextBox);
            this.groupBox2.Controls.Add(this.label6);
            this.groupBox2.Controls.Add(this.comYposText);
            this.groupBox2.Controls.Add(this.label7);
            this.groupBox2.Controls.Add(this.label8);
            this.groupBox2.Controls.Add(this.curYposText);
            this.groupBox2.Controls.Add(this.yStatusPic);
            this.groupBox2.Controls.Add(this.label9);
            this.groupBox2.Controls.Add(this.label10);
            this.groupBox2.Controls.Add(this.axisYcombo);
            this.groupBox2.Location = new System.Drawing.Point(793, 6);
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.Size = new System.Drawing.Size(94, 223);
            this.groupBox2.TabIndex = 0;
            this.groupBox2.TabStop = false;
            this.groupBox2.Text = "Y轴信息";
            // 
            // selectYposTextBox
            // 
            this.selectYposTextBox.Location = new System.Drawing.Point(9, 190);
            this.selectYposTextBox.Name = "selectYposTextBox";
            this.selectYposTextBox.ReadOnly = true;
            this.selectYposTextBox.Size = new System.Drawing.Size(71, 21);
            this.selectYposTextBox.TabIndex = 9;
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.Location = new System.Drawing.Point(8, 175);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(65, 12);
            this.label6.TabIndex = 8;
            this.label6.Text = "操作点位置";
            // 
            // comYposText
            // 
            this.comYposText.Location = new System.Drawing.Point(9, 146);
            this.comYposText.Name = "comYposText";
            this.comYposText.ReadOnly = true;
            this.comYposText.Size = new System.Drawing.Size(71, 21);
            this.comYposText.TabIndex = 7;
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.Location = new System.Drawing.Point(9, 130);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(77, 12);
            this.label7.TabIndex = 6;
            this.label7.Text = "当前比较位置";
            // 
            // label8
            // 
            this.label8.AutoSize = true;
            this.label8.Location = new System.Drawing.Point(8, 82);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(77, 12);
            this.label8.TabIndex = 5;
            this.label8.Text = "当前运动位置";
            // 
            // curYposText
            // 
            this.curYposText.Location = new System.Drawing.Point(9, 99);
            this.curYposText.Name = "curYposText";
            this.curYposText.ReadOnly = true;
            this.curYposText.Size = new System.Drawing.Size(71, 21);
            this.curYposText.TabIndex = 4;
            // 
            // yStatusPic
            // 
            this.yStatusPic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom;
            this.yStatusPic.Location = new System.Drawing.Point(65, 59);
            this.yStatusPic.Name = "yStatusPic";
            this.yStatusPic.Size = new System.Drawing.Size(15, 15);
            this.yStatusPic.TabIndex = 3;
            this.yStatusPic.TabStop = false;
            // 
            // label9
            // 
            this.label9.AutoSize = true;
            this.label9.Location = new System.Drawing.Point(8, 61);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(53, 12);
            this.label9.TabIndex = 2;
            this.label9.Text = "运动状态";
            // 
            // label10
            // 
            this.label10.AutoSize = true;
            this.label10.Location = new System.Drawing.Point(8, 17);
            this.label10.Name = "label10";
            this.label10.Size = new System.Drawing.Size(53, 12);
            this.label10.TabIndex = 1;
            this.label10.Text = "比较轴号";
            // 
            // axisYcombo
            // 
            this.axisYcombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.axisYcombo.FormattingEnabled = true;
            this.axisYcombo.Location = new System.Drawing.Point(9, 34);
            this.axisYcombo.Name = "axisYcombo";
            this.axisYcombo.Size = new System.Drawing.Size(71, 20);
            this.axisYcombo.TabIndex = 0;
            // 
            // groupBox3
            // 
            this.groupBox3.Controls.Add(this.TurnSpeedTextBox);
            this.groupBox3.Controls.Add(this.accTime);
            this.groupBox3.Controls.Add(this.label18);
            this.groupBox3.Controls.Add(this.label17);
            this.groupBox3.Controls.Add(this.moveSpeedTextBox);
            this.groupBox3.Controls.Add(this.label16);
            this.groupBox3.Controls.Add(this.moveTypeCombo);
            this.groupBox3.Controls.Add(this.cmpSourceCombo);
            this.groupBox3.Controls.Add(this.label15);
            this.groupBox3.Controls.Add(this.outputStatus);
            this.groupBox3.Controls.Add(this.outPutCombox);
            this.groupBox3.Controls.Add(this.label14);
            this.groupBox3.Controls.Add(this.runnedPointTextBox);
            this.groupBox3.Controls.Add(this.remainPointTextBox);
            this.groupBox3.Controls.Add(this.label13);
            this.groupBox3.Controls.Add(this.label12);
            this.groupBox3.Controls.Add(this.label11);
            this.groupBox3.Location = new System.Drawing.Point(694, 230);
            this.groupBox3.Name = "groupBox3";
            this.groupBox3.Size = new System.Drawing.Size(192, 207);
            this.groupBox3.TabIndex = 1;
            this.groupBox3.TabStop = false;
            // 
            // TurnSpeedTextBox
            // 
            this.TurnSpeedTextBox.Location = new System.Drawing.Point(108, 181);
            this.TurnSpeedTextBox.Name = "TurnSpeedTextBox";
            this.TurnSpeedTextBox.Size = new System.Drawing.Size(71, 21);
            this.TurnSpeedTextBox.TabIndex = 15;
            // 
            // accTime
            // 
            this.accTime.Location = new System.Drawing.Point(108, 132);
            this.accTime.Name = "accTime";
            this.accTime.Size = new System.Drawing.Size(71, 21);
            this.accTime.TabIndex = 14;
            // 
            // label18
            // 
            this.label18.AutoSize = true;
            this.label18.Location = new System.Drawing.Point(106, 165);
            this.label18.Name = "label18";
            this.label18.Size = new System.Drawing.Size(53, 12);
            this.label18.TabIndex = 13;
            this.label18.Text = "拐点速度";
            // 
            // label17
            // 
            this.label17.AutoSize = true;
            this.label17.Location = new System.Drawing.Point(107, 113);
            this.label17.Name = "label17";
            this.label17.Size = new System.Drawing.Size(65, 12);
            this.label17.TabIndex = 12;
            this.label17.Text = "加减速时间";
            // 
            // moveSpeedTextBox
            // 
            this.moveSpeedTextBox.Location = new System.Drawing.Point(108, 80);
            this.moveSpeedTextBox.Name = "moveSpeedTextBox";
            this.moveSpeedTextBox.Size = new System.Drawing.Size(71, 21);
            this.moveSpeedTextBox.TabIndex = 11;
            // 
            // label16
            // 
            this.label16.AutoSize = true;
            this.label16.Location = new System.Drawing.Point(107, 64);
            this.label16.Name = "label16";
            this.label16.Size = new System.Drawing.Size(53, 12);
            this.label16.TabIndex = 10;
            this.label16.Text = "运动速度";
            // 
            // moveTypeCombo
            // 
            this.moveTypeCombo.FormattingEnabled = true;
            this.moveTypeCombo.Location = new System.Drawing.Point(108, 37);
            this.moveTypeCombo.Name = "moveTypeCombo";
            this.moveTypeCombo.Size = new System.Drawing.Size(71, 20);
            this.moveTypeCombo.TabIndex = 9;
            // 
            // cmpSourceCombo
            // 
            this.cmpSourceCombo.FormattingEnabled = true;
            this.cmpSourceCombo.Location = new System.Drawing.Point(9, 182);
            this.cmpSourceCombo.Name = "cmpSourceCombo";
            this.cmpSourceCombo.Size = new System.Drawing.Size(71, 20);
            this.cmpSourceCombo.TabIndex = 8;
            // 
            // label15
            // 
            this.label15.AutoSize = true;
            this.label15.Location = new System.Drawing.Point(8, 165);
            this.label15.Name = "label15";
            this.label15.Size = new System.Drawing.Size(65, 12);
            this.label15.TabIndex = 7;
            this.label15.Text = "比较源选择";
            // 
            // outputStatus
            // 
            this.outputStatus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom;
            this.outputStatus.Location = new System.Drawing.Point(62, 136);
            this.outputStatus.Name = "outputStatus";
            this.outputStatus.Size = new System.Drawing.Size(15, 15);
            this.outputStatus.TabIndex = 6;
            this.outputStatus.TabStop = false;
            // 
            // outPutCombox
            // 
            this.outPutCombox.FormattingEnabled = true;
            this.outPutCombox.Location = new System.Drawing.Point(9, 134);
            this.outPutCombox.Name = "outPutCombox";
            this.outPutCombox.Size = new System.Drawing.Size(44, 20);
            this.outPutCombox.TabIndex = 5;
            // 
            // label14
            // 
            this.label14.AutoSize = true;
            this.label14.Location = new System.Drawing.Point(7, 113);
            this.label14.Name = "label14";
            this.label14.Size = new System.Drawing.Size(77, 12);
            this.label14.TabIndex = 4;
            this.label14.Text = "触发输出口号";
            // 
            // runnedPointTextBox
            // 
            this.runnedPointTextBox.Location = new System.Drawing.Point(9, 80);
            this.runnedPointTextBox.Name = "runnedPointTextBox";
            this.runnedPointTextBox.ReadOnly = true;
            this.runnedPointTextBox.Size = new System.Drawing.Size(71, 21);
            this.runnedPointTextBox.TabIndex = 3;
            // 
            // remainPointTextBox
            // 
            this.remainPointTextBox.Location = new System.Drawing.Point(9, 36);
            this.remainPointTextBox.Name = "remainPointTextBox";
            this.remainPointTextBox.ReadOnly = true;
            this.remainPointTextBox.Size = new System.Drawing.Size(71, 21);
            this.remainPointTextBox.TabIndex = 3;
            // 
            // label13
            // 
            this.label13.AutoSize = true;
            this.label13.Location = new System.Drawing.Point(9, 64);
            this.label13.Name = "label13";
            this.label13.Size = new System.Drawing.Size(65, 12);
            this.label13.TabIndex = 2;
            this.label13.Text = "已比较点数";
            // 
            // label12
            // 
            this.label12.AutoSize = true;
            this.label12.Location = new System.Drawing.Point(107, 17);
            this.label12.Name = "label12";
            this.label12.Size = new System.Drawing.Size(53, 12);
            this.label12.TabIndex = 1;
            this.label12.Text = "运动类型";
            // 
            // label11
            // 
            this.label11.AutoSize = true;
            this.label11.Location = new System.Drawing.Point(9, 17);
            this.label11.Name = "label11";
            this.label11.Size = new System.Drawing.Size(65, 12);
            this.label11.TabIndex = 0;
            this.label11.Text = "可用比较点";
            // 
            // drawParaBtn
            // 
            this.drawParaBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.drawParaBtn.Font = new System.Drawing.Font("SimSun", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.drawParaBtn.Location = new System.Drawing.Point(9, 17);
            this.drawParaBtn.Margin = new System.Windows.Forms.Padding(0);
            this.drawParaBtn.Name = "drawParaBtn";
            this.drawParaBtn.Size = new System.Drawing.Size(85, 37);
            this.drawParaBtn.TabIndex = 2;
            this.drawParaBtn.Text = "绘图参数";
            this.drawParaBtn.UseVisualStyleBackColor = true;
            this.drawParaBtn.Click += new System.EventHandler(this.drawParaBtn_Click);
            // 
            // startBtn
            // 
            this.startBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.startBtn.Location = new System.Drawing.Point(100, 17);
            this.startBtn.Name = "startBtn";
            this.startBtn.Size = new System.Drawing.Size(85, 37);
            this.startBtn.TabIndex = 2;
            this.startBtn.Text = "启动";
            this.startBtn.UseVisualStyleBackColor = true;
            this.startBtn.Click += new System.EventHandler(this.startBtn_Click);
            // 
            // deletePointBtn
            // 
            this.deletePointBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.deletePointBtn.Location = new System.Drawing.Point(645, 542);
            this.deletePointBtn.Name = "deletePointBtn";
            this.deletePointBtn.Size = new System.Drawing.Size(75, 25);
            this.deletePointBtn.TabIndex = 2;
            this.deletePointBtn.Text = "删除单点";
            this.deletePointBtn.UseVisualStyleBackColor = true;
            this.deletePointBtn.Visible = false;
            // 
            // stopBtn
            // 
            this.stopBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.stopBtn.Location = new System.Drawing.Point(101, 57);
            this.stopBtn.Name = "stopBtn";
            this.stopBtn.Size = new System.Drawing.Size(85, 37);
            this.stopBtn.TabIndex = 2;
            this.stopBtn.Text = "停止";
            this.stopBtn.UseVisualStyleBackColor = true;
            this.stopBtn.Click += new System.EventHandler(this.stopBtn_Click);
            // 
            // clearBtn
            // 
            this.clearBtn.Cursor = System.Windows.Forms.Cursors.Hand;
            this.clearBtn.Location = new System.Drawing.Point(10, 57);
            this.clearBtn.Name = "clearBtn";
            this.clearBtn.Size = new System.Drawing.Size(85, 37);
            this.clearBtn.TabIndex = 2;
            this.clearBtn.Text = "清除数据";
            this.clearBtn.UseVisualStyleBackColor = true;
            this.clearBtn.Click += new System.EventHandler(this.clearBtn_Click);
            // 
            // groupBox4
            // 
            this.groupBox4.Controls.Add(this.startBtn);
            this.groupBox4.Controls.Add(this.stopBtn);
            this.groupBox4.Controls.Add(this.drawParaBtn);
            this.groupBox4.Controls.Add(this.clearBtn);
            this.groupBox4.Location = new System.Drawing.Point(694, 439);
            this.groupBox4.Name = "groupBox4";
            this.groupBox4.Size = new System.Drawing.Size(193, 104);
            this.groupBox4.TabIndex = 3;
            this.groupBox4.TabStop = false;
            // 
            // workTimer
            // 
            this.workTimer.Tick += new System.EventHandler(this.workTimer_Tick);
            // 
            // comScopePic
            // 
            this.comScopePic.BackColor = System.Drawing.Color.Black;
            this.comScopePic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.comScopePic.Cursor = System.Windows.Forms.Cursors.Cross;
            this.comScopePic.Location = new System.Drawing.Point(3, 4);
            this.comScopePic.Name = "comScopePic";
            this.comScopePic.Size = new System.Drawing.Size(680, 540);
            this.comScopePic.TabIndex = 4;
            this.comScopePic.TabStop = false;
            this.comScopePic.Paint += new System.Windows.Forms.PaintEventHandler(this.comScopePic_Paint);
            this.comScopePic.MouseDown += new System.Windows.Forms.MouseEventHandler(this.comScopePic_MouseDown);
            this.comScopePic.MouseMove += new System.Windows.Forms.MouseEventHandler(this.comScopePic_MouseMove);
            this.comScopePic.MouseUp += new System.Windows.Forms.MouseEventHandler(this.comScopePic_MouseUp);
            // 
            // helpBtn
            // 
            this.helpBtn.BackColor = System.Drawing.SystemColors.Control;
            this.helpBtn.BackgroundImage = global::FenroFen.Properties.Resources.HelpS;
            this.helpBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom;
            this.helpBtn.Location = new System.Drawing.Point(893, 10);
            this.helpBtn.Name = "helpBtn";
            this.helpBtn.Size = new System.Drawing.Size(25, 25);
            this.helpBtn.TabIndex = 16;
            this.helpBtn.UseVisualStyleBackColor = false;
            this.helpBtn.Click += new System.EventHandler(this.helpBtn_Click);
            // 
            // compareDouDim
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.AutoSize = true;
            this.Controls.Add(this.helpBtn);
            this.Controls.Add(this.comScopePic);
            this.Controls.Add(this.groupBox4);
            this.Controls.Add(this.groupBox3);
            this.Controls.Add(this.deletePointBtn);
            this.Controls.Add(this.groupBox2);
            this.Controls.Add(this.groupBox1);
            this.Name = "compareDouDim";
            this.Size = new System.Drawing.Size(925, 570);
            this.Load += new System.EventHandler(this.compareDouDim_Load);
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xStatusPic)).EndInit();
            this.groupBox2.ResumeLayout(false);
            this.groupBox2.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.yStatusPic)).EndInit();
            this.groupBox3.ResumeLayout(false);
            this.groupBox3.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.outputStatus)).EndInit();
            this.groupBox4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.comScopePic)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.GroupBox groupBox1;
        private System.Windows.Forms.TextBox selectXposTextBox;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.TextBox comXposText;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.TextBox curXposText;
        private System.Windows.Forms.PictureBox xStatusPic;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.ComboBox axisXcombo;
        private System.Windows.Forms.GroupBox groupBox2;
        private System.Windows.Forms.TextBox selectYposTextBox;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.TextBox comYposText;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.TextBox curYposText;
        private System.Windows.Forms.PictureBox yStatusPic;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.Label label10;
        private System.Windows.Forms.ComboBox axisYcombo;
        private System.Windows.Forms.GroupBox groupBox3;
        private System.Windows.Forms.TextBox TurnSpeedTextBox;
        private System.Windows.Forms.TextBox accTime;
        private System.Windows.Forms.Label label18;
        private System.Windows.Forms.Label label17;
        private System.Windows.Forms.TextBox moveSpeedTextBox;
        private System.Windows.Forms.Label label16;
        private System.Windows.Forms.ComboBox moveTypeCombo;
        private System.Windows.Forms.ComboBox cmpSourceCombo;
        private System.Windows.Forms.Label label15;
        private System.Windows.Forms.PictureBox outputStatus;
        private System.Windows.Forms.ComboBox outPutCombox;
        private System.Windows.Forms.Label label14;
        private System.Windows.Forms.TextBox runnedPointTextBox;
        private System.Windows.Forms.TextBox remainPointTextBox;
        private System.Windows.Forms.Label label13;
        private System.Windows.Forms.Label label12;
        private System.Windows.Forms.Label label11;
        private System.Windows.Forms.Button drawParaBtn;
        private System.Windows.Forms.Button startBtn;
        private System.Windows.Forms.Button deletePointBtn;
        private System.Windows.Forms.Button stopBtn;
        private System.Windows.Forms.Button clearBtn;
        private System.Windows.Forms.GroupBox groupBox4;
        private System.Windows.Forms.PictureBox comScopePic;
        private System.Windows.Forms.Timer workTimer;
        private System.Windows.Forms.Button helpBtn;
    }
}
