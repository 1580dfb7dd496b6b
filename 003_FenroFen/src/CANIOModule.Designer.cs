namespace FenroFen
{
    partial class CANIOModule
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
            this.canGroup = new System.Windows.Forms.GroupBox();
            this.label1 = new System.Windows.Forms.Label();
            this.nodeNumCombo = new System.Windows.Forms.ComboBox();
            this.label2 = new System.Windows.Forms.Label();
            this.baudCombo = new System.Windows.Forms.ComboBox();
            this.connectBtn = new System.Windows.Forms.Button();
            this.disconnectBtn = new System.Windows.Forms.Button();
            this.label3 = new System.Windows.Forms.Label();
            this.stateLabel = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.nodeCombo = new System.Windows.Forms.ComboBox();
            this.inputGroup = new System.Windows.Forms.GroupBox();
            this.outputGroup = new System.Windows.Forms.GroupBox();
            this.canTimer = new System.Windows.Forms.Timer(this.components);
            this.canGroup.SuspendLayout();
            this.SuspendLayout();
            // 
            // canGroup
            // 
            this.canGroup.Controls.Add(this.label1);
            this.canGroup.Controls.Add(this.nodeNumCombo);
            this.canGroup.Controls.Add(this.label2);
            this.canGroup.Controls.Add(this.baudCombo);
            this.canGroup.Controls.Add(this.connectBtn);
            this.canGroup.Controls.Add(this.disconnectBtn);
            this.canGroup.Controls.Add(this.label3);
            this.canGroup.Controls.Add(this.stateLabel);
            this.canGroup.Controls.Add(this.label4);
            this.canGroup.Controls.Add(this.nodeCombo);
            this.canGroup.Location = new System.Drawing.Point(6, 6);
            this.canGroup.Name = "canGroup";
            this.canGroup.Size = new System.Drawing.Size(730, 90);
            this.canGroup.TabIndex = 0;
            this.canGroup.TabStop = false;
            this.canGroup.Text = "CAN通讯设置";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(15, 27);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(41, 12);
            this.label1.TabIndex = 0;
            this.label1.Text = "节点数";
            // 
            // nodeNumCombo
            // 
            this.nodeNumCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.nodeNumCombo.Location = new System.Drawing.Point(80, 23);
            this.nodeNumCombo.Name = "nodeNumCombo";
            this.nodeNumCombo.Size = new System.Drawing.Size(80, 20);
            this.nodeNumCombo.TabIndex = 1;
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(190, 27);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(41, 12);
            this.label2.TabIndex = 2;
            this.label2.Text = "波特率";
            // 
            // baudCombo
            // 
            this.baudCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.baudCombo.Items.AddRange(new object[] {
            "1000K",
            "800K",
            "500K",
            "250K",
            "125K",
            "100K"});
            this.baudCombo.Location = new System.Drawing.Point(255, 23);
            this.baudCombo.Name = "baudCombo";
            this.baudCombo.Size = new System.Drawing.Size(80, 20);
            this.baudCombo.TabIndex = 3;
            // 
            // connectBtn
            // 
            this.connectBtn.Location = new System.Drawing.Point(370, 21);
            this.connectBtn.Name = "connectBtn";
            this.connectBtn.Size = new System.Drawing.Size(75, 23);
            this.connectBtn.TabIndex = 4;
            this.connectBtn.Text = "连接";
            this.connectBtn.UseVisualStyleBackColor = true;
            this.connectBtn.Click += new System.EventHandler(this.connectBtn_Click);
            // 
            // disconnectBtn
            // 
            this.disconnectBtn.Location = new System.Drawing.Point(460, 21);
            this.disconnectBtn.Name = "disconnectBtn";
            this.disconnectBtn.Size = new System.Drawing.Size(75, 23);
            this.disconnectBtn.TabIndex = 5;
            this.disconnectBtn.Text = "断开";
            this.disconnectBtn.UseVisualStyleBackColor = true;
            this.disconnectBtn.Click += new System.EventHandler(this.disconnectBtn_Click);
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(560, 27);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(53, 12);
            this.label3.TabIndex = 6;
            this.label3.Text = "通讯状态";
            // 
            // stateLabel
            // 
            this.stateLabel.AutoSize = true;
            this.stateLabel.Location = new System.Drawing.Point(630, 27);
            this.stateLabel.Name = "stateLabel";
            this.stateLabel.Size = new System.Drawing.Size(41, 12);
            this.stateLabel.TabIndex = 7;
            this.stateLabel.Text = "未连接";
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(15, 61);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(53, 12);
            this.label4.TabIndex = 8;
            this.label4.Text = "当前节点";
            // 
            // nodeCombo
            // 
            this.nodeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.nodeCombo.Location = new System.Drawing.Point(80, 57);
            this.nodeCombo.Name = "nodeCombo";
            this.nodeCombo.Size = new System.Drawing.Size(80, 20);
            this.nodeCombo.TabIndex = 9;
            // 
            // inputGroup
            // 
            this.inputGroup.Location = new System.Drawing.Point(6, 105);
            this.inputGroup.Name = "inputGroup";
            this.inputGroup.Size = new System.Drawing.Size(730, 100);
            this.inputGroup.TabIndex = 1;
            this.inputGroup.TabStop = false;
            this.inputGroup.Text = "输入口状态";
            // 
            // outputGroup
            // 
            this.outputGroup.Location = new System.Drawing.Point(6, 215);
            this.outputGroup.Name = "outputGroup";
            this.outputGroup.Size = new System.Drawing.Size(730, 100);
            this.outputGroup.TabIndex = 2;
            this.outputGroup.TabStop = false;
            this.outputGroup.Text = "输出口控制";
            // 
            // canTimer
            // 
            this.canTimer.Interval = 200;
            this.canTimer.Tick += new System.EventHandler(this.canTimer_Tick);
            // 
            // CANIOModule
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.canGroup);
            this.Controls.Add(this.inputGroup);
            this.Controls.Add(this.outputGroup);
            this.Name = "CANIOModule";
            this.Size = new System.Drawing.Size(745, 490);
            this.Load += new System.EventHandler(this.CANIOModule_Load);
            this.canGroup.ResumeLayout(false);
            this.canGroup.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.GroupBox canGroup;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.ComboBox nodeNumCombo;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.ComboBox baudCombo;
        private System.Windows.Forms.Button connectBtn;
        private System.Windows.Forms.Button disconnectBtn;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label stateLabel;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.ComboBox nodeCombo;
        private System.Windows.Forms.GroupBox inputGroup;
        private System.Windows.Forms.GroupBox outputGroup;
        private System.Windows.Forms.Timer canTimer;
    }
}
