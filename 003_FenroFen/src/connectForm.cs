/*
 * A modal dialog that scans three families of motion-control cards and lists each one found. Each
 * row's icon shows whether GlobalVariables.m_connectionList already holds that card as connected,
 * as disconnected, or not at all, and the user picks one row to bind to the current connection
 * entry. Load, which the Refresh button also runs, rebuilds the columns, icons and rows. A click
 * or double click stores the row's name in m_cardType. Confirm checks that no entry already uses
 * that name, writes it into the entry at mainForm.m_curindex with status 1, and closes with OK so
 * the caller can read m_cardType.
 */
namespace FenroFen
{
    using MyDataGridView;
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Windows.Forms;
    using LMCCtrlCls;

    public class connectForm : System.Windows.Forms.Form
    {
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Button confirmButton;
        private System.Windows.Forms.Button cancelButton;
        private System.Windows.Forms.Button RefreshButton;
        private System.Windows.Forms.ListView deviceListView;
        private System.Windows.Forms.ImageList imageListView;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.PictureBox pictureBox1;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.PictureBox pictureBox2;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.PictureBox pictureBox3;

        /// <summary>
        /// Name of the selected card as shown in the list's second column. It stays empty until a
        /// row is clicked, and confirm does nothing while it is empty; connectControl reads it
        /// after the dialog returns OK.
        /// </summary>
        public string m_cardType = "";
        /// <summary>
        /// connectControl sets this to its parent's caption before ShowDialog, so the default holds
        /// only when no caller sets it.
        /// </summary>
        public string m_orgCard = "Disconnect";

        public connectForm()
        {
            InitializeComponent();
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

        /// <summary>
        /// Designer layout. The Refresh button's Click is wired to connectForm_Load, so a refresh
        /// repeats the whole scan including the no-free-card check. The Cancel button closes the
        /// dialog through its DialogResult property.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(connectForm));
            this.confirmButton = new System.Windows.Forms.Button();
            this.cancelButton = new System.Windows.Forms.Button();
            this.RefreshButton = new System.Windows.Forms.Button();
            this.deviceListView = new System.Windows.Forms.ListView();
            this.imageListView = new System.Windows.Forms.ImageList(this.components);
            this.label1 = new System.Windows.Forms.Label();
            this.pictureBox1 = new System.Windows.Forms.PictureBox();
            this.label2 = new System.Windows.Forms.Label();
            this.pictureBox2 = new System.Windows.Forms.PictureBox();
            this.label3 = new System.Windows.Forms.Label();
            this.pictureBox3 = new System.Windows.Forms.PictureBox();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox3)).BeginInit();
            this.SuspendLayout();
            // 
            // confirmButton
            // 
            this.confirmButton.Location = new System.Drawing.Point(16, 343);
            this.confirmButton.Name = "confirmButton";
            this.confirmButton.Size = new System.Drawing.Size(49, 21);
            this.confirmButton.TabIndex = 1;
            this.confirmButton.Text = "确定";
            this.confirmButton.UseVisualStyleBackColor = true;
            this.confirmButton.Click += new System.EventHandler(this.confirmButton_Click);
            // 
            // cancelButton
            // 
            this.cancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.cancelButton.Location = new System.Drawing.Point(140, 343);
            this.cancelButton.Name = "cancelButton";
            this.cancelButton.Size = new System.Drawing.Size(49, 21);
            this.cancelButton.TabIndex = 2;
            this.cancelButton.Text = "退出";
            this.cancelButton.UseVisualStyleBackColor = true;
            this.cancelButton.Click += new System.EventHandler(this.cancelButton_Click);
            // 
            // RefreshButton
            // 
            this.RefreshButton.Location = new System.Drawing.Point(78, 343);
            this.RefreshButton.Name = "RefreshButton";
            this.RefreshButton.Size = new System.Drawing.Size(49, 21);
            this.RefreshButton.TabIndex = 4;
            this.RefreshButton.Text = "刷新";
            this.RefreshButton.UseVisualStyleBackColor = true;
            this.RefreshButton.Click += new System.EventHandler(this.connectForm_Load);
            // 
            // deviceListView
            // 
            this.deviceListView.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
            | System.Windows.Forms.AnchorStyles.Left)
            | System.Windows.Forms.AnchorStyles.Right)));
            this.deviceListView.AutoArrange = false;
            this.deviceListView.BackColor = System.Drawing.SystemColors.Info;
            this.deviceListView.Font = new System.Drawing.Font("SimSun", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.deviceListView.FullRowSelect = true;
            this.deviceListView.GridLines = true;
            this.deviceListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable;
            this.deviceListView.Location = new System.Drawing.Point(0, 29);
            this.deviceListView.MultiSelect = false;
            this.deviceListView.Name = "deviceListView";
            this.deviceListView.Size = new System.Drawing.Size(206, 307);
            this.deviceListView.TabIndex = 6;
            this.deviceListView.UseCompatibleStateImageBehavior = false;
            this.deviceListView.View = System.Windows.Forms.View.Details;
            this.deviceListView.DoubleClick += new System.EventHandler(this.deviceListView_DoubleClick);
            this.deviceListView.MouseClick += new System.Windows.Forms.MouseEventHandler(this.deviceListView_MouseClick);
            // 
            // imageListView
            // 
            this.imageListView.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit;
            this.imageListView.ImageSize = new System.Drawing.Size(16, 16);
            this.imageListView.TransparentColor = System.Drawing.Color.Transparent;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(21, 9);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(41, 12);
            this.label1.TabIndex = 7;
            this.label1.Text = "已启用";
            // 
            // pictureBox1
            // 
            this.pictureBox1.BackgroundImage = global::FenroFen.Properties.Resources.connected;
            this.pictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom;
            this.pictureBox1.Location = new System.Drawing.Point(6, 7);
            this.pictureBox1.Name = "pictureBox1";
            this.pictureBox1.Size = new System.Drawing.Size(15, 15);
            this.pictureBox1.TabIndex = 8;
            this.pictureBox1.TabStop = false;
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(86, 9);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(41, 12);
            this.label2.TabIndex = 7;
            this.label2.Text = "已断开";
            // 
            // pictureBox2
            // 
            this.pictureBox2.BackgroundImage = global::FenroFen.Properties.Resources.disconnect;
            this.pictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom;
            this.pictureBox2.Location = new System.Drawing.Point(71, 7);
            this.pictureBox2.Name = "pictureBox2";
            this.pictureBox2.Size = new System.Drawing.Size(15, 15);
            this.pictureBox2.TabIndex = 8;
            this.pictureBox2.TabStop = false;
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(152, 9);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(41, 12);
            this.label3.TabIndex = 7;
            this.label3.Text = "可连接";
            // 
            // pictureBox3
            // 
            this.pictureBox3.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("pictureBox3.BackgroundImage")));
            this.pictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom;
            this.pictureBox3.Location = new System.Drawing.Point(136, 7);
            this.pictureBox3.Name = "pictureBox3";
            this.pictureBox3.Size = new System.Drawing.Size(15, 15);
            this.pictureBox3.TabIndex = 8;
            this.pictureBox3.TabStop = false;
            // 
            // connectForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(207, 369);
            this.Controls.Add(this.pictureBox3);
            this.Controls.Add(this.pictureBox2);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.pictureBox1);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.deviceListView);
            this.Controls.Add(this.RefreshButton);
            this.Controls.Add(this.cancelButton);
            this.Controls.Add(this.confirmButton);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MaximizeBox = false;
            this.Name = "connectForm";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "设备列表";
            this.FormClosed += new System.Windows.Forms.FormClosedEventHandler(this.connectForm_FormClosed);
            this.Load += new System.EventHandler(this.connectForm_Load);
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pictureBox3)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        /// <summary>
        /// Builds the list from scratch in three passes, one per card family, sharing one running
        /// index so that each row's ImageIndex equals the position of its icon in imageListView.
        /// Each card's name is looked up in m_connectionList: an entry with status 0 gives the
        /// disconnect icon, any other status the connected icon, and no entry the add icon.
        /// </summary>
        private void connectForm_Load(object sender, System.EventArgs e)
        {
            //创建ListView的列
            deviceListView.Clear();
            // ListView.Clear above removes columns as well as items, so both headers are rebuilt
            // here. Clearing the images too restarts icon positions at 0, matching the index
            // below.
            imageListView.Images.Clear();
            System.Windows.Forms.ColumnHeader cmdHeader = new System.Windows.Forms.ColumnHeader();
            cmdHeader.Text = "状态";
            cmdHeader.Width = 40;
            cmdHeader.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            System.Windows.Forms.ColumnHeader cmdHeader2 = new System.Windows.Forms.ColumnHeader();
            cmdHeader2.Text = "设备名称";
            // The name column takes whatever width the status column leaves: at the designer width
            // of 206 that is 206 - 40 = 166.
            cmdHeader2.Width = deviceListView.Width - cmdHeader.Width;
            cmdHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            deviceListView.Columns.Add(cmdHeader);
            deviceListView.Columns.Add(cmdHeader2);

            int index = 0;
            int iRet = 0;

            // Each family is closed before init, so a repeated run from Refresh pairs a close with
            // a fresh init; the init return drives the listing.
            CardFunction.m_5480.board_close();
            iRet = CardFunction.m_5480.board_init();
            // 枚举连接的DMC5480
            bool bAviable = true;
            // Only a return from 1 through 8 is taken as a 5480 card count. Names are numbered by
            // loop position, so a return of 2 lists DMC5480-0 and DMC5480-1.
            if (iRet > 0 && iRet < 9)
            {
                // 枚举到DMC5480控制卡
                for (int i = 0; i < iRet; i++)
                {
                    bAviable = true;
                    string cardinfo = "DMC5480" + "-" + i.ToString();
                    System.Windows.Forms.ListViewItem lvi = new System.Windows.Forms.ListViewItem();
                    Image cardstatu = global::FenroFen.Properties.Resources.disconnect;

                    // The item's own text stays empty and the name goes into SubItems[1], the cell
                    // the click handlers read back into m_cardType.
                    lvi.SubItems.Add(cardinfo);
                    for (int j = 0; j < GlobalVariables.m_connectionList.Count; j++)
                    {
                        // Compared after Trim against the names exactly as confirmButton_Click
                        // stores them; the break makes the first matching entry decide the icon.
                        if (cardinfo.Trim() == GlobalVariables.m_connectionList[j].m_name)
                        {
                            if (GlobalVariables.m_connectionList[j].m_connectStatus == 0)  // m_connectionlist[j].connectstatus (0:断开  1: 连接)  (0 -> 断开)
                                cardstatu = global::FenroFen.Properties.Resources.disconnect;   // 控制卡状态图标 断开
                            else
                                cardstatu = global::FenroFen.Properties.Resources.connected;  // 连接

                            bAviable = false;
                            break;
                        }
                    }

                    // No entry uses this name, so the card is free and gets the add icon instead
                    // of the default.
                    if (bAviable == true)
                        cardstatu = global::FenroFen.Properties.Resources.add;

                    // Adding the row and its icon in the same step with the same counter keeps row
                    // i pointing at image i across all three families.
                    lvi.ImageIndex = index;
                    deviceListView.Items.Add(lvi);
                    imageListView.Images.Add(cardstatu);
                    index++;
                }
            }

            CardFunction.m_2410C.board_close();
            iRet = CardFunction.m_2410C.board_init();
            // Any nonzero return is used as the 2410C card count. Names use the IDs returned in
            // cardid rather than the loop position, so an ID of 3 gives DMC2410C-3.
            if (iRet != 0)
            {
                ushort cardnumber = (ushort)iRet;
                ushort[] cardid = new ushort[100];
                CardFunction.m_2410C.get_CardIdList(cardid);
                for (int i = 0; i < cardnumber; i++)
                {
                    bAviable = true;
                    string cardinfo = "DMC2410C" + "-" + cardid[i].ToString();
                    System.Windows.Forms.ListViewItem lvi = new System.Windows.Forms.ListViewItem();
                    Image cardstatu = global::FenroFen.Properties.Resources.disconnect;

                    lvi.SubItems.Add(cardinfo);
                    for (int j = 0; j < GlobalVariables.m_connectionList.Count; j++)
                    {
                        if (cardinfo.Trim() == GlobalVariables.m_connectionList[j].m_name)
                        {
                            if (GlobalVariables.m_connectionList[j].m_connectStatus == 0)  // m_connectionlist[j].connectstatus (0:断开  1: 连接)  (0 -> 断开)
                                cardstatu = global::FenroFen.Properties.Resources.disconnect;   // 控制卡状态图标 断开
                            else
                                cardstatu = global::FenroFen.Properties.Resources.connected;  // 连接

                            bAviable = false;
                            break;
                        }
                    }

                    if (bAviable == true)
                        cardstatu = global::FenroFen.Properties.Resources.add;

                    lvi.ImageIndex = index;
                    deviceListView.Items.Add(lvi);
                    imageListView.Images.Add(cardstatu);
                    index++;
                }
            }

            CardFunction.m_LTDMC.board_close();
            iRet = CardFunction.m_LTDMC.board_init();
            if (iRet != 0)
            {
                ushort cardnumber = 0;
                uint[] cardid = new uint[100];
                ushort[] cardmodel = new ushort[100];
                // Here the count comes back through cardnumber, not from the init return; a
                // nonzero init only gates this call.
                CardFunction.m_LTDMC.get_CardInfList(ref cardnumber, cardid, cardmodel);
                for (int i = 0; i < cardnumber; i++)
                {
                    bAviable = true;
                    // Card IDs are written in lowercase hexadecimal, so ID 255 with model 3 is
                    // listed as DMCff-3.
                    string strCardId = Convert.ToString(cardid[i], 16);    /*10进制转成16进制*/
                    string cardinfo = "DMC" + strCardId + "-" + cardmodel[i].ToString();
                    System.Windows.Forms.ListViewItem lvi = new System.Windows.Forms.ListViewItem();
                    Image cardstatu = global::FenroFen.Properties.Resources.disconnect;

                    lvi.SubItems.Add(cardinfo);
                    for (int j = 0; j < GlobalVariables.m_connectionList.Count; j++)
                    {
                        if (cardinfo.Trim() == GlobalVariables.m_connectionList[j].m_name)
                        {
                            if (GlobalVariables.m_connectionList[j].m_connectStatus == 0)  // m_connectionlist[j].connectstatus (0:断开  1: 连接)  (0 -> 断开)
                                cardstatu = global::FenroFen.Properties.Resources.disconnect;   // 控制卡状态图标 断开
                            else
                                cardstatu = global::FenroFen.Properties.Resources.connected;  // 连接

                            bAviable = false;
                            break;
                        }
                    }

                    if (bAviable == true)
                        cardstatu = global::FenroFen.Properties.Resources.add;

                    lvi.ImageIndex = index;
                    deviceListView.Items.Add(lvi);
                    imageListView.Images.Add(cardstatu);
                    index++;
                }
            }
            // Attached only after every icon has been added.
            deviceListView.SmallImageList = imageListView;

            // index now counts every listed card. If the connection list holds more entries than
            // that, a prompt is shown and the dialog closes during Load without DialogResult OK,
            // so the caller's OK branch does not run.
            if (GlobalVariables.m_connectionList.Count > index)
            {
                string strPromptInfo = "没有空闲的控制卡";
                string strPromptSection = "提示";
                // Each literal is passed to GetPromptContext both as input and by ref, so whatever
                // it writes back is what MessageBox shows.
                GlobalVariables.g_LangManager.GetPromptContext(strPromptInfo, ref strPromptInfo);
                GlobalVariables.g_LangManager.GetPromptContext(strPromptSection, ref strPromptSection);
                MessageBox.Show(strPromptInfo, strPromptSection);

                // Opacity 0 keeps the window from being seen while Close runs from inside Load.
                this.Opacity = 0;
                this.Close();
            }
        }

        /// <summary>
        /// Binds the selected card to the current connection entry. The name check scans every
        /// entry, the current one included, so picking the card this entry already holds is refused
        /// just like a card held by another entry.
        /// </summary>
        private void confirmButton_Click(object sender, System.EventArgs e)
        {
            bool bFindname = true;
            if (m_cardType != "")
            {
                for (int i = 0; i < GlobalVariables.m_connectionList.Count; i++)
                {
                    if (GlobalVariables.m_connectionList[i].m_name == m_cardType)
                    {
                        bFindname = false;
                        break;
                    }
                }
                if(bFindname == true)
                {
                    // Reached only for a free name. The entry at mainForm.m_curindex is marked
                    // connected and renamed, then OK lets connectControl update its caption and
                    // reload the table for m_cardType.
                    GlobalVariables.m_connectionList[mainForm.m_curindex].m_connectStatus = 1;   // (0: 断开  1: 连接) => (1 => 连接)
                    GlobalVariables.m_connectionList[mainForm.m_curindex].m_name = m_cardType;
                    this.DialogResult = DialogResult.OK;
                    this.Close();
                }
                else
                {
                    string strPromptInfo = "选择的控制卡已有连接";
                    string strPromptSection = "提示";
                    GlobalVariables.g_LangManager.GetPromptContext(strPromptInfo, ref strPromptInfo);
                    GlobalVariables.g_LangManager.GetPromptContext(strPromptSection, ref strPromptSection);
                    MessageBox.Show(strPromptInfo, strPromptSection);
                }
            }
        }

        /// <summary>
        /// Rescans the 5480 and LTDMC families into the device list.
        /// </summary>
        private void RefreshButton_Click(object sender, System.EventArgs e)
        {
            //创建ListView的列
            deviceListView.Clear();
            imageListView.Images.Clear();
            System.Windows.Forms.ColumnHeader cmdHeader = new System.Windows.Forms.ColumnHeader();
            cmdHeader.Text = "状态";
            cmdHeader.Width = 40;
            cmdHeader.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            System.Windows.Forms.ColumnHeader cmdHeader2 = new System.Windows.Forms.ColumnHeader();
            cmdHeader2.Text = "设备名称";
            cmdHeader2.Width = deviceListView.Width - cmdHeader.Width;
            cmdHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            deviceListView.Columns.Add(cmdHeader);
            deviceListView.Columns.Add(cmdHeader2);

            int index = 0;
            int iRet = 0;
                        
            CardFunction.m_5480.board_close();
            iRet = CardFunction.m_5480.board_init();
            // 枚举连接的DMC5480
            bool bAviable = true;
            if (iRet > 0 && iRet < 9)
            {
                // 枚举到DMC5480控制卡
                for (int i = 0; i < iRet; i++)
                {
                    bAviable = true;
                    string cardinfo = "DMC5480" + "-" + i.ToString();
                    System.Windows.Forms.ListViewItem lvi = new System.Windows.Forms.ListViewItem();
                    Image cardstatu = global::FenroFen.Properties.Resources.disconnect; 
                        
                    lvi.SubItems.Add(cardinfo);
                    for (int j = 0; j < GlobalVariables.m_connectionList.Count; j++)
                    {
                        if (cardinfo.Trim() == GlobalVariables.m_connectionList[j].m_name)
                        {
                            if (GlobalVariables.m_connectionList[j].m_connectStatus == 0)  // m_connectionlist[j].connectstatus (0:断开  1: 连接)  (0 -> 断开)
                                cardstatu = global::FenroFen.Properties.Resources.disconnect;   // 控制卡状态图标 断开
                            else
                                cardstatu = global::FenroFen.Properties.Resources.connected;  // 连接

                            bAviable = false;
                            break;
                        }
                    }

                    if(bAviable == true)
                        cardstatu = global::FenroFen.Properties.Resources.add;

                    lvi.ImageIndex = index;
                    deviceListView.Items.Add(lvi);
                    imageListView.Images.Add(cardstatu);
                    index++;
                }
            }
   
            CardFunction.m_LTDMC.board_close();
            iRet = CardFunction.m_LTDMC.board_init();
            if (iRet != 0)
            {
                ushort cardnumber = 0;
                uint[] cardid = new uint[100];
                ushort[] cardmodel = new ushort[100];
                CardFunction.m_LTDMC.get_CardInfList(ref cardnumber, cardid, cardmodel);
                for (int i = 0; i < cardnumber; i++)
                {
                    bAviable = true;
                    string strCardId = Convert.ToString(cardid[i], 16);    /*10进制转成16进制*/
                    string cardinfo = "DMC" + strCardId + "-" + cardmodel[i].ToString();
                    System.Windows.Forms.ListViewItem lvi = new System.Windows.Forms.ListViewItem();
                    Image cardstatu = global::FenroFen.Properties.Resources.disconnect;

                    lvi.SubItems.Add(cardinfo);
                    for (int j = 0; j < GlobalVariables.m_connectionList.Count; j++)
                    {
                        if (cardinfo.Trim() == GlobalVariables.m_connectionList[j].m_name)
                        {
                            if (GlobalVariables.m_connectionList[j].m_connectStatus == 0)  // m_connectionList[j].connectstatus (0:断开  1: 连接)  (0 -> 断开)
                                cardstatu = global::FenroFen.Properties.Resources.disconnect;   // 控制卡状态图标 断开
                            else
                                cardstatu = global::FenroFen.Properties.Resources.connected;  // 连接

                            bAviable = false;
                            break;
                        }
                    }

                    if (bAviable == true)
                        cardstatu = global::FenroFen.Properties.Resources.add;

                    lvi.ImageIndex = index;
                    deviceListView.Items.Add(lvi);
                    imageListView.Images.Add(cardstatu);
                    index++;
                }
            }
            deviceListView.SmallImageList = imageListView;
        }

        private void cancelButton_Click(object sender, System.EventArgs e)
        {
        }
        /// <summary>
        /// MultiSelect is off, so at most one item is selected. A click that leaves nothing
        /// selected keeps the previous m_cardType.
        /// </summary>
        private void deviceListView_MouseClick(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            if (deviceListView.SelectedItems.Count > 0)
            {
                m_cardType = deviceListView.SelectedItems[0].SubItems[1].Text;
            }
        }
        
        private void connectForm_FormClosed(object sender, System.Windows.Forms.FormClosedEventArgs e)
        {
        }

        /// <summary>
        /// Selects and confirms in one step. confirmButton_Click reads neither argument, so null is
        /// passed for both.
        /// </summary>
        private void deviceListView_DoubleClick(object sender, System.EventArgs e)
        {
            if (deviceListView.SelectedItems.Count > 0)
            {
                m_cardType = deviceListView.SelectedItems[0].SubItems[1].Text;
            }
            confirmButton_Click(null, null);
        }
    }
}
