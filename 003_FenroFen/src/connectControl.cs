/*
 * A toolbar of six buttons that works on the connection entry at mainForm.m_curindex and on the
 * caption of whatever control hosts it. Disconnect and reconnect set that entry's m_connectStatus
 * to 0 or 1 and rebuild the caption from its m_name. Connect runs connectForm as a modal dialog,
 * which renames the entry itself, and then swaps the table through mainForm. Configuration, status
 * and move test each open one modeless window headed with the caption, guarded by a
 * GlobalVariables flag.
 */
namespace FenroFen
{
    using FenroFen.Properties;
    using LMCCtrlCls;
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Windows.Forms;

    public class connectControl : UserControl
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Button connectButton;
        private System.Windows.Forms.Button statusButton;
        private System.Windows.Forms.Button configurationButton;
        private System.Windows.Forms.Button reconnectButton;
        private System.Windows.Forms.Button disconnectButton;
        private System.Windows.Forms.Button moveTest;

        public connectControl()
        {
            InitializeComponent();
        }

        private void disconnectButton_Click(object sender, System.EventArgs e)
        {
            // Only the entry's status changes and its name stays, so the caption is rebuilt as the
            // stored name plus three spaces, the same form connectButton_Click writes.
            GlobalVariables.m_connectionList[mainForm.m_curindex].m_connectStatus = 0;
            this.Parent.Text = GlobalVariables.m_connectionList[mainForm.m_curindex].m_name + "   ";
        }
        private void connectButton_Click(object sender, System.EventArgs e)
        {
            // connectForm renames the entry at mainForm.m_curindex itself before returning OK, so
            // this method only updates the view.
            connectForm dialogForm = new connectForm();
            dialogForm.m_orgCard = this.Parent.Text;
            if (dialogForm.ShowDialog() == DialogResult.OK)
            {
                // An OK result with an empty m_cardType leaves the caption and tables untouched.
                if(dialogForm.m_cardType != "")
                {
                    this.Parent.Text = dialogForm.m_cardType+ "   ";
                    // The current table is removed at m_curindex before loadTable builds one for
                    // the new card type.
                    mainForm.m_tableList.RemoveAt(mainForm.m_curindex);
                    mainForm.loadTable(dialogForm.m_cardType);
                }

            }
        }

        private void configurationButton_Click(object sender, System.EventArgs e)
        {
            // The flag is set right after Show; while it stays true, further clicks do nothing.
            if(GlobalVariables.m_bConfig == false)
            {
                configurationForm moveTestForm = new configurationForm();
                moveTestForm.m_headText = this.Parent.Text;
                moveTestForm.Show();
                GlobalVariables.m_bConfig = true;
            }
        }
        private void reconnectButton_Click(object sender, System.EventArgs e)
        {
            GlobalVariables.m_connectionList[mainForm.m_curindex].m_connectStatus = 1;
            this.Parent.Text = GlobalVariables.m_connectionList[mainForm.m_curindex].m_name + "   ";
        }
        private void statusButton_Click(object sender, System.EventArgs e)
        {
            // Same one-window guard as the configuration button, using its own flag m_bStatus.
            if (GlobalVariables.m_bStatus == false)
            {
                statusForm statusForm = new statusForm();
                statusForm.m_headText = this.Parent.Text;
                statusForm.Show();
                GlobalVariables.m_bStatus = true;
            }
        }

        private void moveTest_Click(object sender, System.EventArgs e)
        {
            // Same one-window guard again, using m_bTest.
            if (GlobalVariables.m_bTest == false)
            {
                moveTestForm moveTestForm = new moveTestForm();
                moveTestForm.m_headText = this.Parent.Text;
                moveTestForm.Show();
                GlobalVariables.m_bTest = true;
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                if (components != null)
                {
                    components.Dispose();
                }
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(connectControl));
            this.connectButton = new System.Windows.Forms.Button();
            this.statusButton = new System.Windows.Forms.Button();
            this.configurationButton = new System.Windows.Forms.Button();
            this.reconnectButton = new System.Windows.Forms.Button();
            this.disconnectButton = new System.Windows.Forms.Button();
            this.moveTest = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // connectButton
            // 
            this.connectButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.connectButton.Image = ((System.Drawing.Image)(resources.GetObject("connectButton.Image")));
            this.connectButton.Location = new System.Drawing.Point(3, 6);
            this.connectButton.Name = "connectButton";
            this.connectButton.Size = new System.Drawing.Size(70, 50);
            this.connectButton.TabIndex = 1;
            this.connectButton.Text = "连接设备";
            this.connectButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.connectButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText;
            this.connectButton.UseVisualStyleBackColor = true;
            this.connectButton.Click += new System.EventHandler(this.connectButton_Click);
            // 
            // statusButton
            // 
            this.statusButton.Image = ((System.Drawing.Image)(resources.GetObject("statusButton.Image")));
            this.statusButton.Location = new System.Drawing.Point(319, 6);
            this.statusButton.Name = "statusButton";
            this.statusButton.Size = new System.Drawing.Size(70, 50);
            this.statusButton.TabIndex = 8;
            this.statusButton.Text = "运动状态";
            this.statusButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.statusButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText;
            this.statusButton.UseVisualStyleBackColor = true;
            this.statusButton.Click += new System.EventHandler(this.statusButton_Click);
            // 
            // configurationButton
            // 
            this.configurationButton.Image = ((System.Drawing.Image)(resources.GetObject("configurationButton.Image")));
            this.configurationButton.Location = new System.Drawing.Point(240, 6);
            this.configurationButton.Name = "configurationButton";
            this.configurationButton.Size = new System.Drawing.Size(70, 50);
            this.configurationButton.TabIndex = 7;
            this.configurationButton.Text = "参数配置";
            this.configurationButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.configurationButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText;
            this.configurationButton.UseVisualStyleBackColor = true;
            this.configurationButton.Click += new System.EventHandler(this.configurationButton_Click);
            // 
            // reconnectButton
            // 
            this.reconnectButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.reconnectButton.Image = ((System.Drawing.Image)(resources.GetObject("reconnectButton.Image")));
            this.reconnectButton.Location = new System.Drawing.Point(161, 6);
            this.reconnectButton.Name = "reconnectButton";
            this.reconnectButton.Size = new System.Drawing.Size(70, 50);
            this.reconnectButton.TabIndex = 6;
            this.reconnectButton.Text = "重新连接";
            this.reconnectButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.reconnectButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText;
            this.reconnectButton.UseVisualStyleBackColor = true;
            this.reconnectButton.Click += new System.EventHandler(this.reconnectButton_Click);
            // 
            // disconnectButton
            // 
            this.disconnectButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.disconnectButton.Image = ((System.Drawing.Image)(resources.GetObject("disconnectButton.Image")));
            this.disconnectButton.Location = new System.Drawing.Point(82, 6);
            this.disconnectButton.Name = "disconnectButton";
            this.disconnectButton.Size = new System.Drawing.Size(70, 50);
            this.disconnectButton.TabIndex = 5;
            this.disconnectButton.Text = "断开设备";
            this.disconnectButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.disconnectButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText;
            this.disconnectButton.UseVisualStyleBackColor = true;
            this.disconnectButton.Click += new System.EventHandler(this.disconnectButton_Click);
            // 
            // moveTest
            // 
            this.moveTest.Image = ((System.Drawing.Image)(resources.GetObject("moveTest.Image")));
            this.moveTest.Location = new System.Drawing.Point(398, 6);
            this.moveTest.Name = "moveTest";
            this.moveTest.Size = new System.Drawing.Size(70, 50);
            this.moveTest.TabIndex = 8;
            this.moveTest.Text = "运动测试";
            this.moveTest.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.moveTest.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText;
            this.moveTest.UseVisualStyleBackColor = true;
            this.moveTest.Click += new System.EventHandler(this.moveTest_Click);
            // 
            // connectControl
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.moveTest);
            this.Controls.Add(this.statusButton);
            this.Controls.Add(this.configurationButton);
            this.Controls.Add(this.reconnectButton);
            this.Controls.Add(this.disconnectButton);
            this.Controls.Add(this.connectButton);
            this.Name = "connectControl";
            this.Size = new System.Drawing.Size(601, 75);
            this.ResumeLayout(false);

        }
    }
}
