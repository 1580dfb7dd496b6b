#Region " 由 Microsoft(R) Windows(TM) Forms Designer 产生的代码 "

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents CommandCounter As System.Windows.Forms.Button
    Public WithEvents CB_ParaSet As System.Windows.Forms.Button
    Public WithEvents CB_IoCheck As System.Windows.Forms.Button
    Public WithEvents CB_Exit As System.Windows.Forms.Button
    Public WithEvents CB_TestMotion As System.Windows.Forms.Button
    Public WithEvents CoB_CardNo As System.Windows.Forms.ComboBox
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
    Public WithEvents LabelTitle As System.Windows.Forms.Label
    Public WithEvents LabelTitle2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MainForm))
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Timer1 = New System.Windows.Forms.Timer(components)
        Me.CommandCounter = New System.Windows.Forms.Button
        Me.CB_ParaSet = New System.Windows.Forms.Button
        Me.CB_IoCheck = New System.Windows.Forms.Button
        Me.CB_Exit = New System.Windows.Forms.Button
        Me.CB_TestMotion = New System.Windows.Forms.Button
        Me.CoB_CardNo = New System.Windows.Forms.ComboBox
        Me.Image2 = New System.Windows.Forms.PictureBox
        Me.LabelTitle = New System.Windows.Forms.Label
        Me.LabelTitle2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = True
        '
        'MainForm
        '
        Me.Text = "Motion2210演示软件(Ver 1.0)"
        Me.ClientSize = New System.Drawing.Size(453, 303)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Icon = CType(resources.GetObject("MainForm.Icon"), System.Drawing.Icon)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "MainForm"
        '
        'Timer1
        '
        Me.Timer1.Enabled = False
        Me.Timer1.Interval = 100
        '
        'CommandCounter
        '
        Me.CommandCounter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CommandCounter.Text = "计数功能"
        Me.CommandCounter.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CommandCounter.Size = New System.Drawing.Size(97, 33)
        Me.CommandCounter.Location = New System.Drawing.Point(328, 160)
        Me.CommandCounter.TabIndex = 8
        Me.CommandCounter.BackColor = System.Drawing.SystemColors.Control
        Me.CommandCounter.CausesValidation = True
        Me.CommandCounter.Enabled = True
        Me.CommandCounter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandCounter.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandCounter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandCounter.TabStop = True
        Me.CommandCounter.Name = "CommandCounter"
        '
        'CB_ParaSet
        '
        Me.CB_ParaSet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_ParaSet.Text = "参数设置"
        Me.CB_ParaSet.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CB_ParaSet.Size = New System.Drawing.Size(97, 33)
        Me.CB_ParaSet.Location = New System.Drawing.Point(328, 72)
        Me.CB_ParaSet.TabIndex = 4
        Me.CB_ParaSet.BackColor = System.Drawing.SystemColors.Control
        Me.CB_ParaSet.CausesValidation = True
        Me.CB_ParaSet.Enabled = True
        Me.CB_ParaSet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_ParaSet.Cursor = System.Windows.Forms.Cursors.Default
        Me.CB_ParaSet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_ParaSet.TabStop = True
        Me.CB_ParaSet.Name = "CB_ParaSet"
        '
        'CB_IoCheck
        '
        Me.CB_IoCheck.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_IoCheck.Text = "I/O检测"
        Me.CB_IoCheck.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CB_IoCheck.Size = New System.Drawing.Size(97, 33)
        Me.CB_IoCheck.Location = New System.Drawing.Point(328, 116)
        Me.CB_IoCheck.TabIndex = 3
        Me.CB_IoCheck.BackColor = System.Drawing.SystemColors.Control
        Me.CB_IoCheck.CausesValidation = True
        Me.CB_IoCheck.Enabled = True
        Me.CB_IoCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_IoCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.CB_IoCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_IoCheck.TabStop = True
        Me.CB_IoCheck.Name = "CB_IoCheck"
        '
        'CB_Exit
        '
        Me.CB_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Exit.Text = "退    出"
        Me.CB_Exit.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CB_Exit.Size = New System.Drawing.Size(97, 33)
        Me.CB_Exit.Location = New System.Drawing.Point(328, 248)
        Me.CB_Exit.TabIndex = 2
        Me.CB_Exit.BackColor = System.Drawing.SystemColors.Control
        Me.CB_Exit.CausesValidation = True
        Me.CB_Exit.Enabled = True
        Me.CB_Exit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_Exit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CB_Exit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_Exit.TabStop = True
        Me.CB_Exit.Name = "CB_Exit"
        '
        'CB_TestMotion
        '
        Me.CB_TestMotion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_TestMotion.Text = "运动测试"
        Me.CB_TestMotion.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CB_TestMotion.Size = New System.Drawing.Size(97, 33)
        Me.CB_TestMotion.Location = New System.Drawing.Point(328, 204)
        Me.CB_TestMotion.TabIndex = 1
        Me.CB_TestMotion.BackColor = System.Drawing.SystemColors.Control
        Me.CB_TestMotion.CausesValidation = True
        Me.CB_TestMotion.Enabled = True
        Me.CB_TestMotion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_TestMotion.Cursor = System.Windows.Forms.Cursors.Default
        Me.CB_TestMotion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_TestMotion.TabStop = True
        Me.CB_TestMotion.Name = "CB_TestMotion"
        '
        'CoB_CardNo
        '
        Me.CoB_CardNo.Size = New System.Drawing.Size(57, 20)
        Me.CoB_CardNo.Location = New System.Drawing.Point(368, 32)
        Me.CoB_CardNo.TabIndex = 0
        Me.CoB_CardNo.Text = "0"
        Me.CoB_CardNo.BackColor = System.Drawing.SystemColors.Window
        Me.CoB_CardNo.CausesValidation = True
        Me.CoB_CardNo.Enabled = True
        Me.CoB_CardNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoB_CardNo.IntegralHeight = True
        Me.CoB_CardNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoB_CardNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoB_CardNo.Sorted = False
        Me.CoB_CardNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.CoB_CardNo.TabStop = True
        Me.CoB_CardNo.Visible = True
        Me.CoB_CardNo.Name = "CoB_CardNo"
        '
        'Image2
        '
        Me.Image2.Size = New System.Drawing.Size(190, 126)
        Me.Image2.Location = New System.Drawing.Point(64, 96)
        Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
        Me.Image2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image2.Enabled = True
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Visible = True
        Me.Image2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Image2.Name = "Image2"
        '
        'LabelTitle
        '
        Me.LabelTitle.Text = "示例科技有限公司"
        Me.LabelTitle.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelTitle.Size = New System.Drawing.Size(208, 20)
        Me.LabelTitle.Location = New System.Drawing.Point(32, 24)
        Me.LabelTitle.TabIndex = 7
        Me.LabelTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelTitle.BackColor = System.Drawing.Color.Transparent
        Me.LabelTitle.Enabled = True
        Me.LabelTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelTitle.UseMnemonic = True
        Me.LabelTitle.Visible = True
        Me.LabelTitle.AutoSize = True
        Me.LabelTitle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LabelTitle.Name = "LabelTitle"
        '
        'LabelTitle2
        '
        Me.LabelTitle2.Text = "四轴PCI控制卡 DMC2210"
        Me.LabelTitle2.Font = New System.Drawing.Font("宋体", 15.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelTitle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelTitle2.Size = New System.Drawing.Size(259, 20)
        Me.LabelTitle2.Location = New System.Drawing.Point(32, 56)
        Me.LabelTitle2.TabIndex = 6
        Me.LabelTitle2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelTitle2.BackColor = System.Drawing.Color.Transparent
        Me.LabelTitle2.Enabled = True
        Me.LabelTitle2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelTitle2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelTitle2.UseMnemonic = True
        Me.LabelTitle2.Visible = True
        Me.LabelTitle2.AutoSize = False
        Me.LabelTitle2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LabelTitle2.Name = "LabelTitle2"
        '
        'Label1
        '
        Me.Label1.Text = " 卡号："
        Me.Label1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Size = New System.Drawing.Size(57, 20)
        Me.Label1.Location = New System.Drawing.Point(312, 32)
        Me.Label1.TabIndex = 5
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Enabled = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.UseMnemonic = True
        Me.Label1.Visible = True
        Me.Label1.AutoSize = True
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label1.Name = "Label1"
        Me.Controls.Add(CommandCounter)
        Me.Controls.Add(CB_ParaSet)
        Me.Controls.Add(CB_IoCheck)
        Me.Controls.Add(CB_Exit)
        Me.Controls.Add(CB_TestMotion)
        Me.Controls.Add(CoB_CardNo)
        Me.Controls.Add(Image2)
        Me.Controls.Add(LabelTitle)
        Me.Controls.Add(LabelTitle2)
        Me.Controls.Add(Label1)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
#End Region
