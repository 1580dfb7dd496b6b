Partial Class MotionForm
    Inherits System.Windows.Forms.Form
#Region "Windows 窗体设计器生成的代码 "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MotionForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._TextPclEncoder_0 = New System.Windows.Forms.TextBox
        Me.CommandCloseTimer = New System.Windows.Forms.Button
        Me.Frame11 = New System.Windows.Forms.GroupBox
        Me._OptionScale_0 = New System.Windows.Forms.RadioButton
        Me._OptionScale_1 = New System.Windows.Forms.RadioButton
        Me.CommandCstop = New System.Windows.Forms.Button
        Me.CommandCstart = New System.Windows.Forms.Button
        Me._TextPclEncoder_3 = New System.Windows.Forms.TextBox
        Me._TextPclEncoder_2 = New System.Windows.Forms.TextBox
        Me._TextPclEncoder_1 = New System.Windows.Forms.TextBox
        Me.CommandCycleMove = New System.Windows.Forms.Button
        Me.commandIntP45 = New System.Windows.Forms.Button
        Me.Frame10 = New System.Windows.Forms.GroupBox
        Me.OB_EncCounter = New System.Windows.Forms.RadioButton
        Me.OB_ComCounter = New System.Windows.Forms.RadioButton
        Me.CB_LoadMotPara = New System.Windows.Forms.Button
        Me.CB_SaveMotPara = New System.Windows.Forms.Button
        Me.Frame12 = New System.Windows.Forms.GroupBox
        Me.T_Tsacc = New System.Windows.Forms.TextBox
        Me.T_Tacc = New System.Windows.Forms.TextBox
        Me.T_InterMaxVel = New System.Windows.Forms.TextBox
        Me.T_InterStrVel = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.CB_ClrPos = New System.Windows.Forms.Button
        Me.CB_DynaDec = New System.Windows.Forms.Button
        Me.CB_DynaAcc = New System.Windows.Forms.Button
        Me.CB_Stop = New System.Windows.Forms.Button
        Me.CB_Start = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Frame9 = New System.Windows.Forms.GroupBox
        Me._T_SpeedAxis_1 = New System.Windows.Forms.TextBox
        Me._T_PosAxis_1 = New System.Windows.Forms.TextBox
        Me._T_SpeedAxis_3 = New System.Windows.Forms.TextBox
        Me._T_SpeedAxis_2 = New System.Windows.Forms.TextBox
        Me._T_PosAxis_3 = New System.Windows.Forms.TextBox
        Me._T_PosAxis_2 = New System.Windows.Forms.TextBox
        Me._T_SpeedAxis_0 = New System.Windows.Forms.TextBox
        Me._T_PosAxis_0 = New System.Windows.Forms.TextBox
        Me._Label1_19 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me._Label1_21 = New System.Windows.Forms.Label
        Me._Label1_20 = New System.Windows.Forms.Label
        Me._Label1_18 = New System.Windows.Forms.Label
        Me.Frame8 = New System.Windows.Forms.GroupBox
        Me.OB_CClockArc = New System.Windows.Forms.RadioButton
        Me.OB_ClockArc = New System.Windows.Forms.RadioButton
        Me.Frame7 = New System.Windows.Forms.GroupBox
        Me.OB_SCurveSlect = New System.Windows.Forms.RadioButton
        Me.OB_TCurveSelect = New System.Windows.Forms.RadioButton
        Me.Frame6 = New System.Windows.Forms.GroupBox
        Me._T_ArcCenter_3 = New System.Windows.Forms.TextBox
        Me._T_ArcCenter_2 = New System.Windows.Forms.TextBox
        Me._T_ArcCenter_1 = New System.Windows.Forms.TextBox
        Me._T_ArcEndPos_3 = New System.Windows.Forms.TextBox
        Me._T_ArcEndPos_2 = New System.Windows.Forms.TextBox
        Me._T_ArcEndPos_1 = New System.Windows.Forms.TextBox
        Me._T_ArcCenter_0 = New System.Windows.Forms.TextBox
        Me._T_ArcEndPos_0 = New System.Windows.Forms.TextBox
        Me.L_ArcCenter = New System.Windows.Forms.Label
        Me.L_ArcEnd = New System.Windows.Forms.Label
        Me._Label1_16 = New System.Windows.Forms.Label
        Me._Label1_15 = New System.Windows.Forms.Label
        Me._Label1_14 = New System.Windows.Forms.Label
        Me._Label1_13 = New System.Windows.Forms.Label
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me._T_EndPosAxis_1 = New System.Windows.Forms.TextBox
        Me._T_StrVelAxis_3 = New System.Windows.Forms.TextBox
        Me._T_StrVelAxis_2 = New System.Windows.Forms.TextBox
        Me._CoB_DirAxis_3 = New System.Windows.Forms.ComboBox
        Me._CoB_DirAxis_2 = New System.Windows.Forms.ComboBox
        Me._CoB_DirAxis_1 = New System.Windows.Forms.ComboBox
        Me._T_EndPosAxis_3 = New System.Windows.Forms.TextBox
        Me._T_EndPosAxis_2 = New System.Windows.Forms.TextBox
        Me._T_TsaccAxis_3 = New System.Windows.Forms.TextBox
        Me._T_TsaccAxis_2 = New System.Windows.Forms.TextBox
        Me._T_TsaccAxis_1 = New System.Windows.Forms.TextBox
        Me._T_TaccAxis_3 = New System.Windows.Forms.TextBox
        Me._T_TaccAxis_2 = New System.Windows.Forms.TextBox
        Me._T_TaccAxis_1 = New System.Windows.Forms.TextBox
        Me._T_MaxVelAxis_3 = New System.Windows.Forms.TextBox
        Me._T_MaxVelAxis_2 = New System.Windows.Forms.TextBox
        Me._T_MaxVelAxis_1 = New System.Windows.Forms.TextBox
        Me._T_StrVelAxis_1 = New System.Windows.Forms.TextBox
        Me._T_TsaccAxis_0 = New System.Windows.Forms.TextBox
        Me._T_TaccAxis_0 = New System.Windows.Forms.TextBox
        Me._CoB_DirAxis_0 = New System.Windows.Forms.ComboBox
        Me._T_EndPosAxis_0 = New System.Windows.Forms.TextBox
        Me._T_MaxVelAxis_0 = New System.Windows.Forms.TextBox
        Me._T_StrVelAxis_0 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me._Label1_6 = New System.Windows.Forms.Label
        Me._Label1_5 = New System.Windows.Forms.Label
        Me._Label1_4 = New System.Windows.Forms.Label
        Me._Label1_3 = New System.Windows.Forms.Label
        Me._Label1_2 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me._Label1_0 = New System.Windows.Forms.Label
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.OB_EmgStop = New System.Windows.Forms.RadioButton
        Me.OB_DecelStop = New System.Windows.Forms.RadioButton
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.OB_ContraPosMove = New System.Windows.Forms.RadioButton
        Me.OB_RealPosMotion = New System.Windows.Forms.RadioButton
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.OB_ArcInte = New System.Windows.Forms.RadioButton
        Me.OB_LinearInte = New System.Windows.Forms.RadioButton
        Me.OB_FixedMove = New System.Windows.Forms.RadioButton
        Me.OB_ContiMove = New System.Windows.Forms.RadioButton
        Me.OB_HomeMove = New System.Windows.Forms.RadioButton
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me._ChB_MotionAxis_3 = New System.Windows.Forms.CheckBox
        Me._ChB_MotionAxis_2 = New System.Windows.Forms.CheckBox
        Me._ChB_MotionAxis_1 = New System.Windows.Forms.CheckBox
        Me._ChB_MotionAxis_0 = New System.Windows.Forms.CheckBox
        Me.LabelPrebuf = New System.Windows.Forms.Label
        Me.LabelScale = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.LabelPrereg = New System.Windows.Forms.Label
        Me.ChB_MotionAxis = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.CoB_DirAxis = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.OptionScale = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.T_ArcCenter = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.T_ArcEndPos = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.T_EndPosAxis = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.T_MaxVelAxis = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.T_PosAxis = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.T_SpeedAxis = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.T_StrVelAxis = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.T_TaccAxis = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.T_TsaccAxis = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.TextPclEncoder = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Frame11.SuspendLayout()
        Me.Frame10.SuspendLayout()
        Me.Frame12.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.ChB_MotionAxis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoB_DirAxis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptionScale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.T_ArcCenter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.T_ArcEndPos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.T_EndPosAxis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.T_MaxVelAxis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.T_PosAxis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.T_SpeedAxis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.T_StrVelAxis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.T_TaccAxis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.T_TsaccAxis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextPclEncoder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_TextPclEncoder_0
        '
        Me._TextPclEncoder_0.AcceptsReturn = True
        Me._TextPclEncoder_0.BackColor = System.Drawing.SystemColors.Window
        Me._TextPclEncoder_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TextPclEncoder_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextPclEncoder.SetIndex(Me._TextPclEncoder_0, CType(0, Short))
        Me._TextPclEncoder_0.Location = New System.Drawing.Point(0, 0)
        Me._TextPclEncoder_0.MaxLength = 0
        Me._TextPclEncoder_0.Name = "_TextPclEncoder_0"
        Me._TextPclEncoder_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TextPclEncoder_0.Size = New System.Drawing.Size(57, 18)
        Me._TextPclEncoder_0.TabIndex = 121
        Me._TextPclEncoder_0.Text = "0"
        Me._TextPclEncoder_0.Visible = False
        '
        'CommandCloseTimer
        '
        Me.CommandCloseTimer.BackColor = System.Drawing.SystemColors.Control
        Me.CommandCloseTimer.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandCloseTimer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandCloseTimer.Location = New System.Drawing.Point(480, 544)
        Me.CommandCloseTimer.Name = "CommandCloseTimer"
        Me.CommandCloseTimer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandCloseTimer.Size = New System.Drawing.Size(81, 41)
        Me.CommandCloseTimer.TabIndex = 120
        Me.CommandCloseTimer.Text = "定时器为开"
        Me.CommandCloseTimer.UseVisualStyleBackColor = False
        Me.CommandCloseTimer.Visible = False
        '
        'Frame11
        '
        Me.Frame11.BackColor = System.Drawing.SystemColors.Control
        Me.Frame11.Controls.Add(Me._OptionScale_0)
        Me.Frame11.Controls.Add(Me._OptionScale_1)
        Me.Frame11.ForeColor = System.Drawing.Color.Blue
        Me.Frame11.Location = New System.Drawing.Point(88, 528)
        Me.Frame11.Name = "Frame11"
        Me.Frame11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame11.Size = New System.Drawing.Size(97, 65)
        Me.Frame11.TabIndex = 116
        Me.Frame11.TabStop = False
        Me.Frame11.Text = "Scale选择"
        Me.Frame11.Visible = False
        '
        '_OptionScale_0
        '
        Me._OptionScale_0.BackColor = System.Drawing.SystemColors.Control
        Me._OptionScale_0.Checked = True
        Me._OptionScale_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptionScale_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionScale.SetIndex(Me._OptionScale_0, CType(0, Short))
        Me._OptionScale_0.Location = New System.Drawing.Point(16, 16)
        Me._OptionScale_0.Name = "_OptionScale_0"
        Me._OptionScale_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptionScale_0.Size = New System.Drawing.Size(73, 17)
        Me._OptionScale_0.TabIndex = 118
        Me._OptionScale_0.TabStop = True
        Me._OptionScale_0.Text = "pulse"
        Me._OptionScale_0.UseVisualStyleBackColor = False
        '
        '_OptionScale_1
        '
        Me._OptionScale_1.BackColor = System.Drawing.SystemColors.Control
        Me._OptionScale_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptionScale_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionScale.SetIndex(Me._OptionScale_1, CType(1, Short))
        Me._OptionScale_1.Location = New System.Drawing.Point(16, 32)
        Me._OptionScale_1.Name = "_OptionScale_1"
        Me._OptionScale_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptionScale_1.Size = New System.Drawing.Size(73, 17)
        Me._OptionScale_1.TabIndex = 117
        Me._OptionScale_1.TabStop = True
        Me._OptionScale_1.Text = "mm"
        Me._OptionScale_1.UseVisualStyleBackColor = False
        '
        'CommandCstop
        '
        Me.CommandCstop.BackColor = System.Drawing.SystemColors.Control
        Me.CommandCstop.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandCstop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandCstop.Location = New System.Drawing.Point(488, 456)
        Me.CommandCstop.Name = "CommandCstop"
        Me.CommandCstop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandCstop.Size = New System.Drawing.Size(57, 17)
        Me.CommandCstop.TabIndex = 115
        Me.CommandCstop.Text = "Cstop"
        Me.CommandCstop.UseVisualStyleBackColor = False
        Me.CommandCstop.Visible = False
        '
        'CommandCstart
        '
        Me.CommandCstart.BackColor = System.Drawing.SystemColors.Control
        Me.CommandCstart.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandCstart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandCstart.Location = New System.Drawing.Point(488, 432)
        Me.CommandCstart.Name = "CommandCstart"
        Me.CommandCstart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandCstart.Size = New System.Drawing.Size(57, 17)
        Me.CommandCstart.TabIndex = 114
        Me.CommandCstart.Text = "Cstart"
        Me.CommandCstart.UseVisualStyleBackColor = False
        Me.CommandCstart.Visible = False
        '
        '_TextPclEncoder_3
        '
        Me._TextPclEncoder_3.AcceptsReturn = True
        Me._TextPclEncoder_3.BackColor = System.Drawing.SystemColors.Window
        Me._TextPclEncoder_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TextPclEncoder_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextPclEncoder.SetIndex(Me._TextPclEncoder_3, CType(3, Short))
        Me._TextPclEncoder_3.Location = New System.Drawing.Point(280, 0)
        Me._TextPclEncoder_3.MaxLength = 0
        Me._TextPclEncoder_3.Name = "_TextPclEncoder_3"
        Me._TextPclEncoder_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TextPclEncoder_3.Size = New System.Drawing.Size(57, 18)
        Me._TextPclEncoder_3.TabIndex = 112
        Me._TextPclEncoder_3.Text = "0"
        Me._TextPclEncoder_3.Visible = False
        '
        '_TextPclEncoder_2
        '
        Me._TextPclEncoder_2.AcceptsReturn = True
        Me._TextPclEncoder_2.BackColor = System.Drawing.SystemColors.Window
        Me._TextPclEncoder_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TextPclEncoder_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextPclEncoder.SetIndex(Me._TextPclEncoder_2, CType(2, Short))
        Me._TextPclEncoder_2.Location = New System.Drawing.Point(192, 0)
        Me._TextPclEncoder_2.MaxLength = 0
        Me._TextPclEncoder_2.Name = "_TextPclEncoder_2"
        Me._TextPclEncoder_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TextPclEncoder_2.Size = New System.Drawing.Size(57, 18)
        Me._TextPclEncoder_2.TabIndex = 110
        Me._TextPclEncoder_2.Text = "0"
        Me._TextPclEncoder_2.Visible = False
        '
        '_TextPclEncoder_1
        '
        Me._TextPclEncoder_1.AcceptsReturn = True
        Me._TextPclEncoder_1.BackColor = System.Drawing.SystemColors.Window
        Me._TextPclEncoder_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TextPclEncoder_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextPclEncoder.SetIndex(Me._TextPclEncoder_1, CType(1, Short))
        Me._TextPclEncoder_1.Location = New System.Drawing.Point(96, 0)
        Me._TextPclEncoder_1.MaxLength = 0
        Me._TextPclEncoder_1.Name = "_TextPclEncoder_1"
        Me._TextPclEncoder_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TextPclEncoder_1.Size = New System.Drawing.Size(57, 18)
        Me._TextPclEncoder_1.TabIndex = 108
        Me._TextPclEncoder_1.Text = "0"
        Me._TextPclEncoder_1.Visible = False
        '
        'CommandCycleMove
        '
        Me.CommandCycleMove.BackColor = System.Drawing.SystemColors.Control
        Me.CommandCycleMove.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandCycleMove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandCycleMove.Location = New System.Drawing.Point(544, 440)
        Me.CommandCycleMove.Name = "CommandCycleMove"
        Me.CommandCycleMove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandCycleMove.Size = New System.Drawing.Size(81, 33)
        Me.CommandCycleMove.TabIndex = 106
        Me.CommandCycleMove.Text = "点动测试"
        Me.CommandCycleMove.UseVisualStyleBackColor = False
        Me.CommandCycleMove.Visible = False
        '
        'commandIntP45
        '
        Me.commandIntP45.BackColor = System.Drawing.SystemColors.Control
        Me.commandIntP45.Cursor = System.Windows.Forms.Cursors.Default
        Me.commandIntP45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.commandIntP45.Location = New System.Drawing.Point(600, 504)
        Me.commandIntP45.Name = "commandIntP45"
        Me.commandIntP45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.commandIntP45.Size = New System.Drawing.Size(49, 25)
        Me.commandIntP45.TabIndex = 105
        Me.commandIntP45.Text = "插补45"
        Me.commandIntP45.UseVisualStyleBackColor = False
        Me.commandIntP45.Visible = False
        '
        'Frame10
        '
        Me.Frame10.BackColor = System.Drawing.SystemColors.Control
        Me.Frame10.Controls.Add(Me.OB_EncCounter)
        Me.Frame10.Controls.Add(Me.OB_ComCounter)
        Me.Frame10.ForeColor = System.Drawing.Color.Blue
        Me.Frame10.Location = New System.Drawing.Point(200, 352)
        Me.Frame10.Name = "Frame10"
        Me.Frame10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame10.Size = New System.Drawing.Size(145, 73)
        Me.Frame10.TabIndex = 101
        Me.Frame10.TabStop = False
        Me.Frame10.Text = "位置计数器选择"
        '
        'OB_EncCounter
        '
        Me.OB_EncCounter.BackColor = System.Drawing.SystemColors.Control
        Me.OB_EncCounter.Cursor = System.Windows.Forms.Cursors.Default
        Me.OB_EncCounter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OB_EncCounter.Location = New System.Drawing.Point(8, 48)
        Me.OB_EncCounter.Name = "OB_EncCounter"
        Me.OB_EncCounter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OB_EncCounter.Size = New System.Drawing.Size(105, 17)
        Me.OB_EncCounter.TabIndex = 103
        Me.OB_EncCounter.TabStop = True
        Me.OB_EncCounter.Text = "反馈位置计数器"
        Me.OB_EncCounter.UseVisualStyleBackColor = False
        '
        'OB_ComCounter
        '
        Me.OB_ComCounter.BackColor = System.Drawing.SystemColors.Control
        Me.OB_ComCounter.Checked = True
        Me.OB_ComCounter.Cursor = System.Windows.Forms.Cursors.Default
        Me.OB_ComCounter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OB_ComCounter.Location = New System.Drawing.Point(8, 24)
        Me.OB_ComCounter.Name = "OB_ComCounter"
        Me.OB_ComCounter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OB_ComCounter.Size = New System.Drawing.Size(105, 17)
        Me.OB_ComCounter.TabIndex = 102
        Me.OB_ComCounter.TabStop = True
        Me.OB_ComCounter.Text = "命令位置计数器"
        Me.OB_ComCounter.UseVisualStyleBackColor = False
        '
        'CB_LoadMotPara
        '
        Me.CB_LoadMotPara.BackColor = System.Drawing.SystemColors.Control
        Me.CB_LoadMotPara.Cursor = System.Windows.Forms.Cursors.Default
        Me.CB_LoadMotPara.Font = New System.Drawing.Font("SimSun", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CB_LoadMotPara.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_LoadMotPara.Location = New System.Drawing.Point(560, 160)
        Me.CB_LoadMotPara.Name = "CB_LoadMotPara"
        Me.CB_LoadMotPara.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_LoadMotPara.Size = New System.Drawing.Size(81, 33)
        Me.CB_LoadMotPara.TabIndex = 60
        Me.CB_LoadMotPara.Text = "加载参数"
        Me.CB_LoadMotPara.UseVisualStyleBackColor = False
        '
        'CB_SaveMotPara
        '
        Me.CB_SaveMotPara.BackColor = System.Drawing.SystemColors.Control
        Me.CB_SaveMotPara.Cursor = System.Windows.Forms.Cursors.Default
        Me.CB_SaveMotPara.Font = New System.Drawing.Font("SimSun", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CB_SaveMotPara.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_SaveMotPara.Location = New System.Drawing.Point(560, 218)
        Me.CB_SaveMotPara.Name = "CB_SaveMotPara"
        Me.CB_SaveMotPara.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_SaveMotPara.Size = New System.Drawing.Size(81, 33)
        Me.CB_SaveMotPara.TabIndex = 59
        Me.CB_SaveMotPara.Text = "保存参数"
        Me.CB_SaveMotPara.UseVisualStyleBackColor = False
        '
        'Frame12
        '
        Me.Frame12.BackColor = System.Drawing.SystemColors.Control
        Me.Frame12.Controls.Add(Me.T_Tsacc)
        Me.Frame12.Controls.Add(Me.T_Tacc)
        Me.Frame12.Controls.Add(Me.T_InterMaxVel)
        Me.Frame12.Controls.Add(Me.T_InterStrVel)
        Me.Frame12.Controls.Add(Me.Label8)
        Me.Frame12.Controls.Add(Me.Label7)
        Me.Frame12.Controls.Add(Me.Label6)
        Me.Frame12.Controls.Add(Me.Label5)
        Me.Frame12.ForeColor = System.Drawing.Color.Blue
        Me.Frame12.Location = New System.Drawing.Point(384, 152)
        Me.Frame12.Name = "Frame12"
        Me.Frame12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame12.Size = New System.Drawing.Size(137, 185)
        Me.Frame12.TabIndex = 52
        Me.Frame12.TabStop = False
        Me.Frame12.Text = "插补速度设置"
        '
        'T_Tsacc
        '
        Me.T_Tsacc.AcceptsReturn = True
        Me.T_Tsacc.BackColor = System.Drawing.SystemColors.Window
        Me.T_Tsacc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_Tsacc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_Tsacc.Location = New System.Drawing.Point(72, 144)
        Me.T_Tsacc.MaxLength = 0
        Me.T_Tsacc.Name = "T_Tsacc"
        Me.T_Tsacc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_Tsacc.Size = New System.Drawing.Size(49, 18)
        Me.T_Tsacc.TabIndex = 68
        Me.T_Tsacc.Text = "0.05"
        '
        'T_Tacc
        '
        Me.T_Tacc.AcceptsReturn = True
        Me.T_Tacc.BackColor = System.Drawing.SystemColors.Window
        Me.T_Tacc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_Tacc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_Tacc.Location = New System.Drawing.Point(72, 104)
        Me.T_Tacc.MaxLength = 0
        Me.T_Tacc.Name = "T_Tacc"
        Me.T_Tacc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_Tacc.Size = New System.Drawing.Size(49, 18)
        Me.T_Tacc.TabIndex = 66
        Me.T_Tacc.Text = "0.1"
        '
        'T_InterMaxVel
        '
        Me.T_InterMaxVel.AcceptsReturn = True
        Me.T_InterMaxVel.BackColor = System.Drawing.SystemColors.Window
        Me.T_InterMaxVel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_InterMaxVel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_InterMaxVel.Location = New System.Drawing.Point(64, 64)
        Me.T_InterMaxVel.MaxLength = 0
        Me.T_InterMaxVel.Name = "T_InterMaxVel"
        Me.T_InterMaxVel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_InterMaxVel.Size = New System.Drawing.Size(57, 18)
        Me.T_InterMaxVel.TabIndex = 56
        Me.T_InterMaxVel.Text = "2000"
        '
        'T_InterStrVel
        '
        Me.T_InterStrVel.AcceptsReturn = True
        Me.T_InterStrVel.BackColor = System.Drawing.SystemColors.Window
        Me.T_InterStrVel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_InterStrVel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_InterStrVel.Location = New System.Drawing.Point(64, 24)
        Me.T_InterStrVel.MaxLength = 0
        Me.T_InterStrVel.Name = "T_InterStrVel"
        Me.T_InterStrVel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_InterStrVel.Size = New System.Drawing.Size(57, 18)
        Me.T_InterStrVel.TabIndex = 55
        Me.T_InterStrVel.Text = "500"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 144)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(49, 17)
        Me.Label8.TabIndex = 67
        Me.Label8.Text = "S段时间"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 104)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(65, 17)
        Me.Label7.TabIndex = 65
        Me.Label7.Text = "总加速时间"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(49, 17)
        Me.Label6.TabIndex = 54
        Me.Label6.Text = "驱动速度"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(41, 17)
        Me.Label5.TabIndex = 53
        Me.Label5.Text = "初速度"
        '
        'CB_ClrPos
        '
        Me.CB_ClrPos.BackColor = System.Drawing.SystemColors.Control
        Me.CB_ClrPos.Cursor = System.Windows.Forms.Cursors.Default
        Me.CB_ClrPos.Font = New System.Drawing.Font("SimSun", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CB_ClrPos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_ClrPos.Location = New System.Drawing.Point(560, 392)
        Me.CB_ClrPos.Name = "CB_ClrPos"
        Me.CB_ClrPos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_ClrPos.Size = New System.Drawing.Size(81, 33)
        Me.CB_ClrPos.TabIndex = 28
        Me.CB_ClrPos.Text = "位置清零"
        Me.CB_ClrPos.UseVisualStyleBackColor = False
        '
        'CB_DynaDec
        '
        Me.CB_DynaDec.BackColor = System.Drawing.SystemColors.Control
        Me.CB_DynaDec.Cursor = System.Windows.Forms.Cursors.Default
        Me.CB_DynaDec.Font = New System.Drawing.Font("SimSun", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CB_DynaDec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_DynaDec.Location = New System.Drawing.Point(552, 488)
        Me.CB_DynaDec.Name = "CB_DynaDec"
        Me.CB_DynaDec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_DynaDec.Size = New System.Drawing.Size(73, 17)
        Me.CB_DynaDec.TabIndex = 27
        Me.CB_DynaDec.Text = "动态减速"
        Me.CB_DynaDec.UseVisualStyleBackColor = False
        Me.CB_DynaDec.Visible = False
        '
        'CB_DynaAcc
        '
        Me.CB_DynaAcc.BackColor = System.Drawing.SystemColors.Control
        Me.CB_DynaAcc.Cursor = System.Windows.Forms.Cursors.Default
        Me.CB_DynaAcc.Font = New System.Drawing.Font("SimSun", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CB_DynaAcc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_DynaAcc.Location = New System.Drawing.Point(552, 472)
        Me.CB_DynaAcc.Name = "CB_DynaAcc"
        Me.CB_DynaAcc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_DynaAcc.Size = New System.Drawing.Size(73, 17)
        Me.CB_DynaAcc.TabIndex = 26
        Me.CB_DynaAcc.Text = "动态加速"
        Me.CB_DynaAcc.UseVisualStyleBackColor = False
        Me.CB_DynaAcc.Visible = False
        '
        'CB_Stop
        '
        Me.CB_Stop.BackColor = System.Drawing.SystemColors.Control
        Me.CB_Stop.Cursor = System.Windows.Forms.Cursors.Default
        Me.CB_Stop.Font = New System.Drawing.Font("SimSun", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CB_Stop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_Stop.Location = New System.Drawing.Point(560, 334)
        Me.CB_Stop.Name = "CB_Stop"
        Me.CB_Stop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_Stop.Size = New System.Drawing.Size(81, 33)
        Me.CB_Stop.TabIndex = 25
        Me.CB_Stop.Text = "停    止"
        Me.CB_Stop.UseVisualStyleBackColor = False
        '
        'CB_Start
        '
        Me.CB_Start.BackColor = System.Drawing.SystemColors.Control
        Me.CB_Start.Cursor = System.Windows.Forms.Cursors.Default
        Me.CB_Start.Font = New System.Drawing.Font("SimSun", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CB_Start.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_Start.Location = New System.Drawing.Point(560, 276)
        Me.CB_Start.Name = "CB_Start"
        Me.CB_Start.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CB_Start.Size = New System.Drawing.Size(81, 33)
        Me.CB_Start.TabIndex = 24
        Me.CB_Start.Text = "启    动"
        Me.CB_Start.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 15
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me._T_SpeedAxis_1)
        Me.Frame9.Controls.Add(Me._T_PosAxis_1)
        Me.Frame9.Controls.Add(Me._T_SpeedAxis_3)
        Me.Frame9.Controls.Add(Me._T_SpeedAxis_2)
        Me.Frame9.Controls.Add(Me._T_PosAxis_3)
        Me.Frame9.Controls.Add(Me._T_PosAxis_2)
        Me.Frame9.Controls.Add(Me._T_SpeedAxis_0)
        Me.Frame9.Controls.Add(Me._T_PosAxis_0)
        Me.Frame9.Controls.Add(Me._Label1_19)
        Me.Frame9.Controls.Add(Me.Label4)
        Me.Frame9.Controls.Add(Me.Label3)
        Me.Frame9.Controls.Add(Me._Label1_21)
        Me.Frame9.Controls.Add(Me._Label1_20)
        Me.Frame9.Controls.Add(Me._Label1_18)
        Me.Frame9.ForeColor = System.Drawing.Color.Red
        Me.Frame9.Location = New System.Drawing.Point(16, 432)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame9.Size = New System.Drawing.Size(441, 89)
        Me.Frame9.TabIndex = 19
        Me.Frame9.TabStop = False
        '
        '_T_SpeedAxis_1
        '
        Me._T_SpeedAxis_1.AcceptsReturn = True
        Me._T_SpeedAxis_1.BackColor = System.Drawing.SystemColors.Window
        Me._T_SpeedAxis_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_SpeedAxis_1.Enabled = False
        Me._T_SpeedAxis_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_SpeedAxis.SetIndex(Me._T_SpeedAxis_1, CType(1, Short))
        Me._T_SpeedAxis_1.Location = New System.Drawing.Point(264, 56)
        Me._T_SpeedAxis_1.MaxLength = 0
        Me._T_SpeedAxis_1.Name = "_T_SpeedAxis_1"
        Me._T_SpeedAxis_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_SpeedAxis_1.Size = New System.Drawing.Size(129, 18)
        Me._T_SpeedAxis_1.TabIndex = 95
        Me._T_SpeedAxis_1.Text = "0"
        Me._T_SpeedAxis_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_T_PosAxis_1
        '
        Me._T_PosAxis_1.AcceptsReturn = True
        Me._T_PosAxis_1.BackColor = System.Drawing.SystemColors.Window
        Me._T_PosAxis_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_PosAxis_1.Enabled = False
        Me._T_PosAxis_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_PosAxis.SetIndex(Me._T_PosAxis_1, CType(1, Short))
        Me._T_PosAxis_1.Location = New System.Drawing.Point(264, 32)
        Me._T_PosAxis_1.MaxLength = 0
        Me._T_PosAxis_1.Name = "_T_PosAxis_1"
        Me._T_PosAxis_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_PosAxis_1.Size = New System.Drawing.Size(129, 18)
        Me._T_PosAxis_1.TabIndex = 92
        Me._T_PosAxis_1.Text = "0"
        Me._T_PosAxis_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_T_SpeedAxis_3
        '
        Me._T_SpeedAxis_3.AcceptsReturn = True
        Me._T_SpeedAxis_3.BackColor = System.Drawing.SystemColors.ScrollBar
        Me._T_SpeedAxis_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_SpeedAxis_3.Enabled = False
        Me._T_SpeedAxis_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_SpeedAxis.SetIndex(Me._T_SpeedAxis_3, CType(3, Short))
        Me._T_SpeedAxis_3.Location = New System.Drawing.Point(376, 56)
        Me._T_SpeedAxis_3.MaxLength = 0
        Me._T_SpeedAxis_3.Name = "_T_SpeedAxis_3"
        Me._T_SpeedAxis_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_SpeedAxis_3.Size = New System.Drawing.Size(97, 18)
        Me._T_SpeedAxis_3.TabIndex = 97
        Me._T_SpeedAxis_3.Text = "0"
        Me._T_SpeedAxis_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._T_SpeedAxis_3.Visible = False
        '
        '_T_SpeedAxis_2
        '
        Me._T_SpeedAxis_2.AcceptsReturn = True
        Me._T_SpeedAxis_2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me._T_SpeedAxis_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_SpeedAxis_2.Enabled = False
        Me._T_SpeedAxis_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_SpeedAxis.SetIndex(Me._T_SpeedAxis_2, CType(2, Short))
        Me._T_SpeedAxis_2.Location = New System.Drawing.Point(272, 56)
        Me._T_SpeedAxis_2.MaxLength = 0
        Me._T_SpeedAxis_2.Name = "_T_SpeedAxis_2"
        Me._T_SpeedAxis_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_SpeedAxis_2.Size = New System.Drawing.Size(97, 18)
        Me._T_SpeedAxis_2.TabIndex = 96
        Me._T_SpeedAxis_2.Text = "0"
        Me._T_SpeedAxis_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._T_SpeedAxis_2.Visible = False
        '
        '_T_PosAxis_3
        '
        Me._T_PosAxis_3.AcceptsReturn = True
        Me._T_PosAxis_3.BackColor = System.Drawing.SystemColors.ScrollBar
        Me._T_PosAxis_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_PosAxis_3.Enabled = False
        Me._T_PosAxis_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_PosAxis.SetIndex(Me._T_PosAxis_3, CType(3, Short))
        Me._T_PosAxis_3.Location = New System.Drawing.Point(376, 32)
        Me._T_PosAxis_3.MaxLength = 0
        Me._T_PosAxis_3.Name = "_T_PosAxis_3"
        Me._T_PosAxis_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_PosAxis_3.Size = New System.Drawing.Size(97, 18)
        Me._T_PosAxis_3.TabIndex = 94
        Me._T_PosAxis_3.Text = "0"
        Me._T_PosAxis_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._T_PosAxis_3.Visible = False
        '
        '_T_PosAxis_2
        '
        Me._T_PosAxis_2.AcceptsReturn = True
        Me._T_PosAxis_2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me._T_PosAxis_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_PosAxis_2.Enabled = False
        Me._T_PosAxis_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_PosAxis.SetIndex(Me._T_PosAxis_2, CType(2, Short))
        Me._T_PosAxis_2.Location = New System.Drawing.Point(272, 32)
        Me._T_PosAxis_2.MaxLength = 0
        Me._T_PosAxis_2.Name = "_T_PosAxis_2"
        Me._T_PosAxis_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_PosAxis_2.Size = New System.Drawing.Size(97, 18)
        Me._T_PosAxis_2.TabIndex = 93
        Me._T_PosAxis_2.Text = "0"
        Me._T_PosAxis_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._T_PosAxis_2.Visible = False
        '
        '_T_SpeedAxis_0
        '
        Me._T_SpeedAxis_0.AcceptsReturn = True
        Me._T_SpeedAxis_0.BackColor = System.Drawing.SystemColors.Window
        Me._T_SpeedAxis_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_SpeedAxis_0.Enabled = False
        Me._T_SpeedAxis_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_SpeedAxis.SetIndex(Me._T_SpeedAxis_0, CType(0, Short))
        Me._T_SpeedAxis_0.Location = New System.Drawing.Point(88, 56)
        Me._T_SpeedAxis_0.MaxLength = 0
        Me._T_SpeedAxis_0.Name = "_T_SpeedAxis_0"
        Me._T_SpeedAxis_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_SpeedAxis_0.Size = New System.Drawing.Size(129, 18)
        Me._T_SpeedAxis_0.TabIndex = 32
        Me._T_SpeedAxis_0.Text = "0"
        Me._T_SpeedAxis_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_T_PosAxis_0
        '
        Me._T_PosAxis_0.AcceptsReturn = True
        Me._T_PosAxis_0.BackColor = System.Drawing.SystemColors.Window
        Me._T_PosAxis_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_PosAxis_0.Enabled = False
        Me._T_PosAxis_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_PosAxis.SetIndex(Me._T_PosAxis_0, CType(0, Short))
        Me._T_PosAxis_0.Location = New System.Drawing.Point(88, 32)
        Me._T_PosAxis_0.MaxLength = 0
        Me._T_PosAxis_0.Name = "_T_PosAxis_0"
        Me._T_PosAxis_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_PosAxis_0.Size = New System.Drawing.Size(129, 18)
        Me._T_PosAxis_0.TabIndex = 31
        Me._T_PosAxis_0.Text = "0"
        Me._T_PosAxis_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_Label1_19
        '
        Me._Label1_19.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_19, CType(19, Short))
        Me._Label1_19.Location = New System.Drawing.Point(304, 16)
        Me._Label1_19.Name = "_Label1_19"
        Me._Label1_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_19.Size = New System.Drawing.Size(33, 17)
        Me._Label1_19.TabIndex = 21
        Me._Label1_19.Text = "第1轴"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(49, 17)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "当前速度"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(49, 17)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "当前位置"
        '
        '_Label1_21
        '
        Me._Label1_21.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_21, CType(21, Short))
        Me._Label1_21.Location = New System.Drawing.Point(408, 16)
        Me._Label1_21.Name = "_Label1_21"
        Me._Label1_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_21.Size = New System.Drawing.Size(33, 17)
        Me._Label1_21.TabIndex = 23
        Me._Label1_21.Text = "第3轴"
        Me._Label1_21.Visible = False
        '
        '_Label1_20
        '
        Me._Label1_20.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_20, CType(20, Short))
        Me._Label1_20.Location = New System.Drawing.Point(328, 16)
        Me._Label1_20.Name = "_Label1_20"
        Me._Label1_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_20.Size = New System.Drawing.Size(33, 17)
        Me._Label1_20.TabIndex = 22
        Me._Label1_20.Text = "第2轴"
        Me._Label1_20.Visible = False
        '
        '_Label1_18
        '
        Me._Label1_18.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_18, CType(18, Short))
        Me._Label1_18.Location = New System.Drawing.Point(136, 16)
        Me._Label1_18.Name = "_Label1_18"
        Me._Label1_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_18.Size = New System.Drawing.Size(33, 17)
        Me._Label1_18.TabIndex = 20
        Me._Label1_18.Text = "第0轴"
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.OB_CClockArc)
        Me.Frame8.Controls.Add(Me.OB_ClockArc)
        Me.Frame8.ForeColor = System.Drawing.Color.Blue
        Me.Frame8.Location = New System.Drawing.Point(384, 352)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame8.Size = New System.Drawing.Size(137, 73)
        Me.Frame8.TabIndex = 18
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "圆弧方向选择"
        '
        'OB_CClockArc
        '
        Me.OB_CClockArc.BackColor = System.Drawing.SystemColors.Control
        Me.OB_CClockArc.Cursor = System.Windows.Forms.Cursors.Default
        Me.OB_CClockArc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OB_CClockArc.Location = New System.Drawing.Point(8, 48)
        Me.OB_CClockArc.Name = "OB_CClockArc"
        Me.OB_CClockArc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OB_CClockArc.Size = New System.Drawing.Size(81, 17)
        Me.OB_CClockArc.TabIndex = 51
        Me.OB_CClockArc.TabStop = True
        Me.OB_CClockArc.Text = "逆时针圆弧"
        Me.OB_CClockArc.UseVisualStyleBackColor = False
        '
        'OB_ClockArc
        '
        Me.OB_ClockArc.BackColor = System.Drawing.SystemColors.Control
        Me.OB_ClockArc.Cursor = System.Windows.Forms.Cursors.Default
        Me.OB_ClockArc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OB_ClockArc.Location = New System.Drawing.Point(8, 24)
        Me.OB_ClockArc.Name = "OB_ClockArc"
        Me.OB_ClockArc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OB_ClockArc.Size = New System.Drawing.Size(81, 17)
        Me.OB_ClockArc.TabIndex = 50
        Me.OB_ClockArc.TabStop = True
        Me.OB_ClockArc.Text = "顺时针圆弧"
        Me.OB_ClockArc.UseVisualStyleBackColor = False
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.OB_SCurveSlect)
        Me.Frame7.Controls.Add(Me.OB_TCurveSelect)
        Me.Frame7.ForeColor = System.Drawing.Color.Blue
        Me.Frame7.Location = New System.Drawing.Point(200, 256)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(145, 81)
        Me.Frame7.TabIndex = 17
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "加速曲线选择"
        '
        'OB_SCurveSlect
        '
        Me.OB_SCurveSlect.BackColor = System.Drawing.SystemColors.Control
        Me.OB_SCurveSlect.Cursor = System.Windows.Forms.Cursors.Default
        Me.OB_SCurveSlect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OB_SCurveSlect.Location = New System.Drawing.Point(16, 48)
        Me.OB_SCurveSlect.Name = "OB_SCurveSlect"
        Me.OB_SCurveSlect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OB_SCurveSlect.Size = New System.Drawing.Size(97, 17)
        Me.OB_SCurveSlect.TabIndex = 49
        Me.OB_SCurveSlect.TabStop = True
        Me.OB_SCurveSlect.Text = "S 形曲线加速"
        Me.OB_SCurveSlect.UseVisualStyleBackColor = False
        '
        'OB_TCurveSelect
        '
        Me.OB_TCurveSelect.BackColor = System.Drawing.SystemColors.Control
        Me.OB_TCurveSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.OB_TCurveSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OB_TCurveSelect.Location = New System.Drawing.Point(16, 24)
        Me.OB_TCurveSelect.Name = "OB_TCurveSelect"
        Me.OB_TCurveSelect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OB_TCurveSelect.Size = New System.Drawing.Size(97, 17)
        Me.OB_TCurveSelect.TabIndex = 48
        Me.OB_TCurveSelect.TabStop = True
        Me.OB_TCurveSelect.Text = "梯形曲线加速"
        Me.OB_TCurveSelect.UseVisualStyleBackColor = False
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me._T_ArcCenter_3)
        Me.Frame6.Controls.Add(Me._T_ArcCenter_2)
        Me.Frame6.Controls.Add(Me._T_ArcCenter_1)
        Me.Frame6.Controls.Add(Me._T_ArcEndPos_3)
        Me.Frame6.Controls.Add(Me._T_ArcEndPos_2)
        Me.Frame6.Controls.Add(Me._T_ArcEndPos_1)
        Me.Frame6.Controls.Add(Me._T_ArcCenter_0)
        Me.Frame6.Controls.Add(Me._T_ArcEndPos_0)
        Me.Frame6.Controls.Add(Me.L_ArcCenter)
        Me.Frame6.Controls.Add(Me.L_ArcEnd)
        Me.Frame6.Controls.Add(Me._Label1_16)
        Me.Frame6.Controls.Add(Me._Label1_15)
        Me.Frame6.Controls.Add(Me._Label1_14)
        Me.Frame6.Controls.Add(Me._Label1_13)
        Me.Frame6.ForeColor = System.Drawing.Color.Blue
        Me.Frame6.Location = New System.Drawing.Point(168, 152)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(201, 97)
        Me.Frame6.TabIndex = 12
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "直线/圆弧插补参数"
        '
        '_T_ArcCenter_3
        '
        Me._T_ArcCenter_3.AcceptsReturn = True
        Me._T_ArcCenter_3.BackColor = System.Drawing.SystemColors.ScrollBar
        Me._T_ArcCenter_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_ArcCenter_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_ArcCenter.SetIndex(Me._T_ArcCenter_3, CType(3, Short))
        Me._T_ArcCenter_3.Location = New System.Drawing.Point(144, 192)
        Me._T_ArcCenter_3.MaxLength = 0
        Me._T_ArcCenter_3.Name = "_T_ArcCenter_3"
        Me._T_ArcCenter_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_ArcCenter_3.Size = New System.Drawing.Size(57, 18)
        Me._T_ArcCenter_3.TabIndex = 91
        Me._T_ArcCenter_3.Text = "1000"
        Me._T_ArcCenter_3.Visible = False
        '
        '_T_ArcCenter_2
        '
        Me._T_ArcCenter_2.AcceptsReturn = True
        Me._T_ArcCenter_2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me._T_ArcCenter_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_ArcCenter_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_ArcCenter.SetIndex(Me._T_ArcCenter_2, CType(2, Short))
        Me._T_ArcCenter_2.Location = New System.Drawing.Point(144, 160)
        Me._T_ArcCenter_2.MaxLength = 0
        Me._T_ArcCenter_2.Name = "_T_ArcCenter_2"
        Me._T_ArcCenter_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_ArcCenter_2.Size = New System.Drawing.Size(57, 18)
        Me._T_ArcCenter_2.TabIndex = 90
        Me._T_ArcCenter_2.Text = "1000"
        Me._T_ArcCenter_2.Visible = False
        '
        '_T_ArcCenter_1
        '
        Me._T_ArcCenter_1.AcceptsReturn = True
        Me._T_ArcCenter_1.BackColor = System.Drawing.SystemColors.Window
        Me._T_ArcCenter_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_ArcCenter_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_ArcCenter.SetIndex(Me._T_ArcCenter_1, CType(1, Short))
        Me._T_ArcCenter_1.Location = New System.Drawing.Point(128, 64)
        Me._T_ArcCenter_1.MaxLength = 0
        Me._T_ArcCenter_1.Name = "_T_ArcCenter_1"
        Me._T_ArcCenter_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_ArcCenter_1.Size = New System.Drawing.Size(57, 18)
        Me._T_ArcCenter_1.TabIndex = 89
        Me._T_ArcCenter_1.Text = "1000"
        '
        '_T_ArcEndPos_3
        '
        Me._T_ArcEndPos_3.AcceptsReturn = True
        Me._T_ArcEndPos_3.BackColor = System.Drawing.SystemColors.ScrollBar
        Me._T_ArcEndPos_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_ArcEndPos_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_ArcEndPos.SetIndex(Me._T_ArcEndPos_3, CType(3, Short))
        Me._T_ArcEndPos_3.Location = New System.Drawing.Point(64, 192)
        Me._T_ArcEndPos_3.MaxLength = 0
        Me._T_ArcEndPos_3.Name = "_T_ArcEndPos_3"
        Me._T_ArcEndPos_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_ArcEndPos_3.Size = New System.Drawing.Size(57, 18)
        Me._T_ArcEndPos_3.TabIndex = 88
        Me._T_ArcEndPos_3.Text = "0"
        Me._T_ArcEndPos_3.Visible = False
        '
        '_T_ArcEndPos_2
        '
        Me._T_ArcEndPos_2.AcceptsReturn = True
        Me._T_ArcEndPos_2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me._T_ArcEndPos_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_ArcEndPos_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_ArcEndPos.SetIndex(Me._T_ArcEndPos_2, CType(2, Short))
        Me._T_ArcEndPos_2.Location = New System.Drawing.Point(64, 160)
        Me._T_ArcEndPos_2.MaxLength = 0
        Me._T_ArcEndPos_2.Name = "_T_ArcEndPos_2"
        Me._T_ArcEndPos_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_ArcEndPos_2.Size = New System.Drawing.Size(57, 18)
        Me._T_ArcEndPos_2.TabIndex = 87
        Me._T_ArcEndPos_2.Text = "0"
        Me._T_ArcEndPos_2.Visible = False
        '
        '_T_ArcEndPos_1
        '
        Me._T_ArcEndPos_1.AcceptsReturn = True
        Me._T_ArcEndPos_1.BackColor = System.Drawing.SystemColors.Window
        Me._T_ArcEndPos_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_ArcEndPos_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_ArcEndPos.SetIndex(Me._T_ArcEndPos_1, CType(1, Short))
        Me._T_ArcEndPos_1.Location = New System.Drawing.Point(48, 64)
        Me._T_ArcEndPos_1.MaxLength = 0
        Me._T_ArcEndPos_1.Name = "_T_ArcEndPos_1"
        Me._T_ArcEndPos_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_ArcEndPos_1.Size = New System.Drawing.Size(57, 18)
        Me._T_ArcEndPos_1.TabIndex = 86
        Me._T_ArcEndPos_1.Text = "0"
        '
        '_T_ArcCenter_0
        '
        Me._T_ArcCenter_0.AcceptsReturn = True
        Me._T_ArcCenter_0.BackColor = System.Drawing.SystemColors.Window
        Me._T_ArcCenter_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_ArcCenter_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_ArcCenter.SetIndex(Me._T_ArcCenter_0, CType(0, Short))
        Me._T_ArcCenter_0.Location = New System.Drawing.Point(128, 32)
        Me._T_ArcCenter_0.MaxLength = 0
        Me._T_ArcCenter_0.Name = "_T_ArcCenter_0"
        Me._T_ArcCenter_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_ArcCenter_0.Size = New System.Drawing.Size(57, 18)
        Me._T_ArcCenter_0.TabIndex = 58
        Me._T_ArcCenter_0.Text = "1000"
        '
        '_T_ArcEndPos_0
        '
        Me._T_ArcEndPos_0.AcceptsReturn = True
        Me._T_ArcEndPos_0.BackColor = System.Drawing.SystemColors.Window
        Me._T_ArcEndPos_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_ArcEndPos_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_ArcEndPos.SetIndex(Me._T_ArcEndPos_0, CType(0, Short))
        Me._T_ArcEndPos_0.Location = New System.Drawing.Point(48, 32)
        Me._T_ArcEndPos_0.MaxLength = 0
        Me._T_ArcEndPos_0.Name = "_T_ArcEndPos_0"
        Me._T_ArcEndPos_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_ArcEndPos_0.Size = New System.Drawing.Size(57, 18)
        Me._T_ArcEndPos_0.TabIndex = 57
        Me._T_ArcEndPos_0.Text = "0"
        '
        'L_ArcCenter
        '
        Me.L_ArcCenter.BackColor = System.Drawing.SystemColors.Control
        Me.L_ArcCenter.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_ArcCenter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_ArcCenter.Location = New System.Drawing.Point(128, 16)
        Me.L_ArcCenter.Name = "L_ArcCenter"
        Me.L_ArcCenter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_ArcCenter.Size = New System.Drawing.Size(49, 17)
        Me.L_ArcCenter.TabIndex = 70
        Me.L_ArcCenter.Text = "圆心位置"
        '
        'L_ArcEnd
        '
        Me.L_ArcEnd.AutoSize = True
        Me.L_ArcEnd.BackColor = System.Drawing.SystemColors.Control
        Me.L_ArcEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_ArcEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_ArcEnd.Location = New System.Drawing.Point(48, 16)
        Me.L_ArcEnd.Name = "L_ArcEnd"
        Me.L_ArcEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_ArcEnd.Size = New System.Drawing.Size(53, 12)
        Me.L_ArcEnd.TabIndex = 69
        Me.L_ArcEnd.Text = "插补终点"
        '
        '_Label1_16
        '
        Me._Label1_16.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_16, CType(16, Short))
        Me._Label1_16.Location = New System.Drawing.Point(24, 192)
        Me._Label1_16.Name = "_Label1_16"
        Me._Label1_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_16.Size = New System.Drawing.Size(33, 17)
        Me._Label1_16.TabIndex = 16
        Me._Label1_16.Text = "第3轴"
        Me._Label1_16.Visible = False
        '
        '_Label1_15
        '
        Me._Label1_15.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_15, CType(15, Short))
        Me._Label1_15.Location = New System.Drawing.Point(24, 160)
        Me._Label1_15.Name = "_Label1_15"
        Me._Label1_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_15.Size = New System.Drawing.Size(33, 17)
        Me._Label1_15.TabIndex = 15
        Me._Label1_15.Text = "第2轴"
        Me._Label1_15.Visible = False
        '
        '_Label1_14
        '
        Me._Label1_14.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_14, CType(14, Short))
        Me._Label1_14.Location = New System.Drawing.Point(8, 64)
        Me._Label1_14.Name = "_Label1_14"
        Me._Label1_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_14.Size = New System.Drawing.Size(33, 17)
        Me._Label1_14.TabIndex = 14
        Me._Label1_14.Text = "第1轴"
        '
        '_Label1_13
        '
        Me._Label1_13.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_13, CType(13, Short))
        Me._Label1_13.Location = New System.Drawing.Point(8, 32)
        Me._Label1_13.Name = "_Label1_13"
        Me._Label1_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_13.Size = New System.Drawing.Size(33, 17)
        Me._Label1_13.TabIndex = 13
        Me._Label1_13.Text = "第0轴"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me._T_EndPosAxis_1)
        Me.Frame5.Controls.Add(Me._T_StrVelAxis_3)
        Me.Frame5.Controls.Add(Me._T_StrVelAxis_2)
        Me.Frame5.Controls.Add(Me._CoB_DirAxis_3)
        Me.Frame5.Controls.Add(Me._CoB_DirAxis_2)
        Me.Frame5.Controls.Add(Me._CoB_DirAxis_1)
        Me.Frame5.Controls.Add(Me._T_EndPosAxis_3)
        Me.Frame5.Controls.Add(Me._T_EndPosAxis_2)
        Me.Frame5.Controls.Add(Me._T_TsaccAxis_3)
        Me.Frame5.Controls.Add(Me._T_TsaccAxis_2)
        Me.Frame5.Controls.Add(Me._T_TsaccAxis_1)
        Me.Frame5.Controls.Add(Me._T_TaccAxis_3)
        Me.Frame5.Controls.Add(Me._T_TaccAxis_2)
        Me.Frame5.Controls.Add(Me._T_TaccAxis_1)
        Me.Frame5.Controls.Add(Me._T_MaxVelAxis_3)
        Me.Frame5.Controls.Add(Me._T_MaxVelAxis_2)
        Me.Frame5.Controls.Add(Me._T_MaxVelAxis_1)
        Me.Frame5.Controls.Add(Me._T_StrVelAxis_1)
        Me.Frame5.Controls.Add(Me._T_TsaccAxis_0)
        Me.Frame5.Controls.Add(Me._T_TaccAxis_0)
        Me.Frame5.Controls.Add(Me._CoB_DirAxis_0)
        Me.Frame5.Controls.Add(Me._T_EndPosAxis_0)
        Me.Frame5.Controls.Add(Me._T_MaxVelAxis_0)
        Me.Frame5.Controls.Add(Me._T_StrVelAxis_0)
        Me.Frame5.Controls.Add(Me.Label10)
        Me.Frame5.Controls.Add(Me.Label9)
        Me.Frame5.Controls.Add(Me.Label2)
        Me.Frame5.Controls.Add(Me._Label1_6)
        Me.Frame5.Controls.Add(Me._Label1_5)
        Me.Frame5.Controls.Add(Me._Label1_4)
        Me.Frame5.Controls.Add(Me._Label1_3)
        Me.Frame5.Controls.Add(Me._Label1_2)
        Me.Frame5.Controls.Add(Me._Label1_1)
        Me.Frame5.Controls.Add(Me._Label1_0)
        Me.Frame5.ForeColor = System.Drawing.Color.Blue
        Me.Frame5.Location = New System.Drawing.Point(168, 24)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(473, 113)
        Me.Frame5.TabIndex = 4
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "单轴运动参数设置"
        '
        '_T_EndPosAxis_1
        '
        Me._T_EndPosAxis_1.AcceptsReturn = True
        Me._T_EndPosAxis_1.BackColor = System.Drawing.SystemColors.Window
        Me._T_EndPosAxis_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_EndPosAxis_1.Font = New System.Drawing.Font("SimSun", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._T_EndPosAxis_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_EndPosAxis.SetIndex(Me._T_EndPosAxis_1, CType(1, Short))
        Me._T_EndPosAxis_1.Location = New System.Drawing.Point(344, 72)
        Me._T_EndPosAxis_1.MaxLength = 0
        Me._T_EndPosAxis_1.Name = "_T_EndPosAxis_1"
        Me._T_EndPosAxis_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_EndPosAxis_1.Size = New System.Drawing.Size(57, 25)
        Me._T_EndPosAxis_1.TabIndex = 125
        Me._T_EndPosAxis_1.Text = "4000"
        '
        '_T_StrVelAxis_3
        '
        Me._T_StrVelAxis_3.AcceptsReturn = True
        Me._T_StrVelAxis_3.BackColor = System.Drawing.SystemColors.ScrollBar
        Me._T_StrVelAxis_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_StrVelAxis_3.Font = New System.Drawing.Font("SimSun", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._T_StrVelAxis_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_StrVelAxis.SetIndex(Me._T_StrVelAxis_3, CType(3, Short))
        Me._T_StrVelAxis_3.Location = New System.Drawing.Point(56, 120)
        Me._T_StrVelAxis_3.MaxLength = 0
        Me._T_StrVelAxis_3.Name = "_T_StrVelAxis_3"
        Me._T_StrVelAxis_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_StrVelAxis_3.Size = New System.Drawing.Size(57, 25)
        Me._T_StrVelAxis_3.TabIndex = 124
        Me._T_StrVelAxis_3.Text = "400"
        '
        '_T_StrVelAxis_2
        '
        Me._T_StrVelAxis_2.AcceptsReturn = True
        Me._T_StrVelAxis_2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me._T_StrVelAxis_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_StrVelAxis_2.Font = New System.Drawing.Font("SimSun", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._T_StrVelAxis_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_StrVelAxis.SetIndex(Me._T_StrVelAxis_2, CType(2, Short))
        Me._T_StrVelAxis_2.Location = New System.Drawing.Point(56, 96)
        Me._T_StrVelAxis_2.MaxLength = 0
        Me._T_StrVelAxis_2.Name = "_T_StrVelAxis_2"
        Me._T_StrVelAxis_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_StrVelAxis_2.Size = New System.Drawing.Size(57, 25)
        Me._T_StrVelAxis_2.TabIndex = 123
        Me._T_StrVelAxis_2.Text = "400"
        Me._T_StrVelAxis_2.Visible = False
        '
        '_CoB_DirAxis_3
        '
        Me._CoB_DirAxis_3.BackColor = System.Drawing.SystemColors.ScrollBar
        Me._CoB_DirAxis_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._CoB_DirAxis_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoB_DirAxis.SetIndex(Me._CoB_DirAxis_3, CType(3, Short))
        Me._CoB_DirAxis_3.Location = New System.Drawing.Point(416, 120)
        Me._CoB_DirAxis_3.Name = "_CoB_DirAxis_3"
        Me._CoB_DirAxis_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CoB_DirAxis_3.Size = New System.Drawing.Size(49, 20)
        Me._CoB_DirAxis_3.TabIndex = 85
        Me._CoB_DirAxis_3.Text = "正"
        '
        '_CoB_DirAxis_2
        '
        Me._CoB_DirAxis_2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me._CoB_DirAxis_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._CoB_DirAxis_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoB_DirAxis.SetIndex(Me._CoB_DirAxis_2, CType(2, Short))
        Me._CoB_DirAxis_2.Location = New System.Drawing.Point(416, 96)
        Me._CoB_DirAxis_2.Name = "_CoB_DirAxis_2"
        Me._CoB_DirAxis_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CoB_DirAxis_2.Size = New System.Drawing.Size(49, 20)
        Me._CoB_DirAxis_2.TabIndex = 84
        Me._CoB_DirAxis_2.Text = "正"
        Me._CoB_DirAxis_2.Visible = False
        '
        '_CoB_DirAxis_1
        '
        Me._CoB_DirAxis_1.BackColor = System.Drawing.SystemColors.Window
        Me._CoB_DirAxis_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._CoB_DirAxis_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoB_DirAxis.SetIndex(Me._CoB_DirAxis_1, CType(1, Short))
        Me._CoB_DirAxis_1.Location = New System.Drawing.Point(416, 77)
        Me._CoB_DirAxis_1.Name = "_CoB_DirAxis_1"
        Me._CoB_DirAxis_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CoB_DirAxis_1.Size = New System.Drawing.Size(49, 20)
        Me._CoB_DirAxis_1.TabIndex = 83
        Me._CoB_DirAxis_1.Text = "正"
        '
        '_T_EndPosAxis_3
        '
        Me._T_EndPosAxis_3.AcceptsReturn = True
        Me._T_EndPosAxis_3.BackColor = System.Drawing.SystemColors.ScrollBar
        Me._T_EndPosAxis_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_EndPosAxis_3.Font = New System.Drawing.Font("SimSun", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._T_EndPosAxis_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_EndPosAxis.SetIndex(Me._T_EndPosAxis_3, CType(3, Short))
        Me._T_EndPosAxis_3.Location = New System.Drawing.Point(344, 120)
        Me._T_EndPosAxis_3.MaxLength = 0
        Me._T_EndPosAxis_3.Name = "_T_EndPosAxis_3"
        Me._T_EndPosAxis_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_EndPosAxis_3.Size = New System.Drawing.Size(57, 25)
        Me._T_EndPosAxis_3.TabIndex = 82
        Me._T_EndPosAxis_3.Text = "4000"
        '
        '_T_EndPosAxis_2
        '
        Me._T_EndPosAxis_2.AcceptsReturn = True
        Me._T_EndPosAxis_2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me._T_EndPosAxis_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_EndPosAxis_2.Font = New System.Drawing.Font("SimSun", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._T_EndPosAxis_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_EndPosAxis.SetIndex(Me._T_EndPosAxis_2, CType(2, Short))
        Me._T_EndPosAxis_2.Location = New System.Drawing.Point(344, 96)
        Me._T_EndPosAxis_2.MaxLength = 0
        Me._T_EndPosAxis_2.Name = "_T_EndPosAxis_2"
        Me._T_EndPosAxis_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_EndPosAxis_2.Size = New System.Drawing.Size(57, 25)
        Me._T_EndPosAxis_2.TabIndex = 81
        Me._T_EndPosAxis_2.Text = "4000"
        Me._T_EndPosAxis_2.Visible = False
        '
        '_T_TsaccAxis_3
        '
        Me._T_TsaccAxis_3.AcceptsReturn = True
        Me._T_TsaccAxis_3.BackColor = System.Drawing.SystemColors.ScrollBar
        Me._T_TsaccAxis_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_TsaccAxis_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_TsaccAxis.SetIndex(Me._T_TsaccAxis_3, CType(3, Short))
        Me._T_TsaccAxis_3.Location = New System.Drawing.Point(272, 120)
        Me._T_TsaccAxis_3.MaxLength = 0
        Me._T_TsaccAxis_3.Name = "_T_TsaccAxis_3"
        Me._T_TsaccAxis_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_TsaccAxis_3.Size = New System.Drawing.Size(57, 25)
        Me._T_TsaccAxis_3.TabIndex = 80
        Me._T_TsaccAxis_3.Text = "0.05"
        '
        '_T_TsaccAxis_2
        '
        Me._T_TsaccAxis_2.AcceptsReturn = True
        Me._T_TsaccAxis_2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me._T_TsaccAxis_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_TsaccAxis_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_TsaccAxis.SetIndex(Me._T_TsaccAxis_2, CType(2, Short))
        Me._T_TsaccAxis_2.Location = New System.Drawing.Point(272, 96)
        Me._T_TsaccAxis_2.MaxLength = 0
        Me._T_TsaccAxis_2.Name = "_T_TsaccAxis_2"
        Me._T_TsaccAxis_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_TsaccAxis_2.Size = New System.Drawing.Size(57, 25)
        Me._T_TsaccAxis_2.TabIndex = 79
        Me._T_TsaccAxis_2.Text = "0.05"
        Me._T_TsaccAxis_2.Visible = False
        '
        '_T_TsaccAxis_1
        '
        Me._T_TsaccAxis_1.AcceptsReturn = True
        Me._T_TsaccAxis_1.BackColor = System.Drawing.SystemColors.Window
        Me._T_TsaccAxis_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_TsaccAxis_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_TsaccAxis.SetIndex(Me._T_TsaccAxis_1, CType(1, Short))
        Me._T_TsaccAxis_1.Location = New System.Drawing.Point(272, 72)
        Me._T_TsaccAxis_1.MaxLength = 0
        Me._T_TsaccAxis_1.Name = "_T_TsaccAxis_1"
        Me._T_TsaccAxis_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_TsaccAxis_1.Size = New System.Drawing.Size(57, 25)
        Me._T_TsaccAxis_1.TabIndex = 78
        Me._T_TsaccAxis_1.Text = "0.05"
        '
        '_T_TaccAxis_3
        '
        Me._T_TaccAxis_3.AcceptsReturn = True
        Me._T_TaccAxis_3.BackColor = System.Drawing.SystemColors.ScrollBar
        Me._T_TaccAxis_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_TaccAxis_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_TaccAxis.SetIndex(Me._T_TaccAxis_3, CType(3, Short))
        Me._T_TaccAxis_3.Location = New System.Drawing.Point(200, 120)
        Me._T_TaccAxis_3.MaxLength = 0
        Me._T_TaccAxis_3.Name = "_T_TaccAxis_3"
        Me._T_TaccAxis_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_TaccAxis_3.Size = New System.Drawing.Size(57, 25)
        Me._T_TaccAxis_3.TabIndex = 77
        Me._T_TaccAxis_3.Text = "0.1"
        '
        '_T_TaccAxis_2
        '
        Me._T_TaccAxis_2.AcceptsReturn = True
        Me._T_TaccAxis_2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me._T_TaccAxis_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_TaccAxis_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_TaccAxis.SetIndex(Me._T_TaccAxis_2, CType(2, Short))
        Me._T_TaccAxis_2.Location = New System.Drawing.Point(200, 96)
        Me._T_TaccAxis_2.MaxLength = 0
        Me._T_TaccAxis_2.Name = "_T_TaccAxis_2"
        Me._T_TaccAxis_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_TaccAxis_2.Size = New System.Drawing.Size(57, 25)
        Me._T_TaccAxis_2.TabIndex = 76
        Me._T_TaccAxis_2.Text = "0.1"
        Me._T_TaccAxis_2.Visible = False
        '
        '_T_TaccAxis_1
        '
        Me._T_TaccAxis_1.AcceptsReturn = True
        Me._T_TaccAxis_1.BackColor = System.Drawing.SystemColors.Window
        Me._T_TaccAxis_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_TaccAxis_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_TaccAxis.SetIndex(Me._T_TaccAxis_1, CType(1, Short))
        Me._T_TaccAxis_1.Location = New System.Drawing.Point(200, 72)
        Me._T_TaccAxis_1.MaxLength = 0
        Me._T_TaccAxis_1.Name = "_T_TaccAxis_1"
        Me._T_TaccAxis_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_TaccAxis_1.Size = New System.Drawing.Size(57, 25)
        Me._T_TaccAxis_1.TabIndex = 75
        Me._T_TaccAxis_1.Text = "0.1"
        '
        '_T_MaxVelAxis_3
        '
        Me._T_MaxVelAxis_3.AcceptsReturn = True
        Me._T_MaxVelAxis_3.BackColor = System.Drawing.SystemColors.ScrollBar
        Me._T_MaxVelAxis_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_MaxVelAxis_3.Font = New System.Drawing.Font("SimSun", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._T_MaxVelAxis_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_MaxVelAxis.SetIndex(Me._T_MaxVelAxis_3, CType(3, Short))
        Me._T_MaxVelAxis_3.Location = New System.Drawing.Point(128, 120)
        Me._T_MaxVelAxis_3.MaxLength = 0
        Me._T_MaxVelAxis_3.Name = "_T_MaxVelAxis_3"
        Me._T_MaxVelAxis_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_MaxVelAxis_3.Size = New System.Drawing.Size(57, 25)
        Me._T_MaxVelAxis_3.TabIndex = 74
        Me._T_MaxVelAxis_3.Text = "2000"
        '
        '_T_MaxVelAxis_2
        '
        Me._T_MaxVelAxis_2.AcceptsReturn = True
        Me._T_MaxVelAxis_2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me._T_MaxVelAxis_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_MaxVelAxis_2.Font = New System.Drawing.Font("SimSun", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._T_MaxVelAxis_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_MaxVelAxis.SetIndex(Me._T_MaxVelAxis_2, CType(2, Short))
        Me._T_MaxVelAxis_2.Location = New System.Drawing.Point(128, 96)
        Me._T_MaxVelAxis_2.MaxLength = 0
        Me._T_MaxVelAxis_2.Name = "_T_MaxVelAxis_2"
        Me._T_MaxVelAxis_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_MaxVelAxis_2.Size = New System.Drawing.Size(57, 25)
        Me._T_MaxVelAxis_2.TabIndex = 73
        Me._T_MaxVelAxis_2.Text = "2000"
        Me._T_MaxVelAxis_2.Visible = False
        '
        '_T_MaxVelAxis_1
        '
        Me._T_MaxVelAxis_1.AcceptsReturn = True
        Me._T_MaxVelAxis_1.BackColor = System.Drawing.SystemColors.Window
        Me._T_MaxVelAxis_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_MaxVelAxis_1.Font = New System.Drawing.Font("SimSun", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._T_MaxVelAxis_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_MaxVelAxis.SetIndex(Me._T_MaxVelAxis_1, CType(1, Short))
        Me._T_MaxVelAxis_1.Location = New System.Drawing.Point(128, 72)
        Me._T_MaxVelAxis_1.MaxLength = 0
        Me._T_MaxVelAxis_1.Name = "_T_MaxVelAxis_1"
        Me._T_MaxVelAxis_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_MaxVelAxis_1.Size = New System.Drawing.Size(57, 25)
        Me._T_MaxVelAxis_1.TabIndex = 72
        Me._T_MaxVelAxis_1.Text = "2000"
        '
        '_T_StrVelAxis_1
        '
        Me._T_StrVelAxis_1.AcceptsReturn = True
        Me._T_StrVelAxis_1.BackColor = System.Drawing.SystemColors.Window
        Me._T_StrVelAxis_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_StrVelAxis_1.Font = New System.Drawing.Font("SimSun", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._T_StrVelAxis_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_StrVelAxis.SetIndex(Me._T_StrVelAxis_1, CType(1, Short))
        Me._T_StrVelAxis_1.Location = New System.Drawing.Point(56, 72)
        Me._T_StrVelAxis_1.MaxLength = 0
        Me._T_StrVelAxis_1.Name = "_T_StrVelAxis_1"
        Me._T_StrVelAxis_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_StrVelAxis_1.Size = New System.Drawing.Size(57, 25)
        Me._T_StrVelAxis_1.TabIndex = 71
        Me._T_StrVelAxis_1.Text = "400"
        '
        '_T_TsaccAxis_0
        '
        Me._T_TsaccAxis_0.AcceptsReturn = True
        Me._T_TsaccAxis_0.BackColor = System.Drawing.SystemColors.Window
        Me._T_TsaccAxis_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_TsaccAxis_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_TsaccAxis.SetIndex(Me._T_TsaccAxis_0, CType(0, Short))
        Me._T_TsaccAxis_0.Location = New System.Drawing.Point(272, 48)
        Me._T_TsaccAxis_0.MaxLength = 0
        Me._T_TsaccAxis_0.Name = "_T_TsaccAxis_0"
        Me._T_TsaccAxis_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_TsaccAxis_0.Size = New System.Drawing.Size(57, 25)
        Me._T_TsaccAxis_0.TabIndex = 64
        Me._T_TsaccAxis_0.Text = "0.05"
        '
        '_T_TaccAxis_0
        '
        Me._T_TaccAxis_0.AcceptsReturn = True
        Me._T_TaccAxis_0.BackColor = System.Drawing.SystemColors.Window
        Me._T_TaccAxis_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_TaccAxis_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_TaccAxis.SetIndex(Me._T_TaccAxis_0, CType(0, Short))
        Me._T_TaccAxis_0.Location = New System.Drawing.Point(200, 48)
        Me._T_TaccAxis_0.MaxLength = 0
        Me._T_TaccAxis_0.Name = "_T_TaccAxis_0"
        Me._T_TaccAxis_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_TaccAxis_0.Size = New System.Drawing.Size(57, 25)
        Me._T_TaccAxis_0.TabIndex = 63
        Me._T_TaccAxis_0.Text = "0.1"
        '
        '_CoB_DirAxis_0
        '
        Me._CoB_DirAxis_0.BackColor = System.Drawing.SystemColors.Window
        Me._CoB_DirAxis_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._CoB_DirAxis_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoB_DirAxis.SetIndex(Me._CoB_DirAxis_0, CType(0, Short))
        Me._CoB_DirAxis_0.Location = New System.Drawing.Point(416, 48)
        Me._CoB_DirAxis_0.Name = "_CoB_DirAxis_0"
        Me._CoB_DirAxis_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CoB_DirAxis_0.Size = New System.Drawing.Size(49, 20)
        Me._CoB_DirAxis_0.TabIndex = 45
        Me._CoB_DirAxis_0.Text = "正"
        '
        '_T_EndPosAxis_0
        '
        Me._T_EndPosAxis_0.AcceptsReturn = True
        Me._T_EndPosAxis_0.BackColor = System.Drawing.SystemColors.Window
        Me._T_EndPosAxis_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_EndPosAxis_0.Font = New System.Drawing.Font("SimSun", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._T_EndPosAxis_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_EndPosAxis.SetIndex(Me._T_EndPosAxis_0, CType(0, Short))
        Me._T_EndPosAxis_0.Location = New System.Drawing.Point(344, 48)
        Me._T_EndPosAxis_0.MaxLength = 0
        Me._T_EndPosAxis_0.Name = "_T_EndPosAxis_0"
        Me._T_EndPosAxis_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_EndPosAxis_0.Size = New System.Drawing.Size(57, 25)
        Me._T_EndPosAxis_0.TabIndex = 44
        Me._T_EndPosAxis_0.Text = "4000"
        '
        '_T_MaxVelAxis_0
        '
        Me._T_MaxVelAxis_0.AcceptsReturn = True
        Me._T_MaxVelAxis_0.BackColor = System.Drawing.SystemColors.Window
        Me._T_MaxVelAxis_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_MaxVelAxis_0.Font = New System.Drawing.Font("SimSun", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._T_MaxVelAxis_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_MaxVelAxis.SetIndex(Me._T_MaxVelAxis_0, CType(0, Short))
        Me._T_MaxVelAxis_0.Location = New System.Drawing.Point(128, 48)
        Me._T_MaxVelAxis_0.MaxLength = 0
        Me._T_MaxVelAxis_0.Name = "_T_MaxVelAxis_0"
        Me._T_MaxVelAxis_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_MaxVelAxis_0.Size = New System.Drawing.Size(57, 25)
        Me._T_MaxVelAxis_0.TabIndex = 43
        Me._T_MaxVelAxis_0.Text = "2000"
        '
        '_T_StrVelAxis_0
        '
        Me._T_StrVelAxis_0.AcceptsReturn = True
        Me._T_StrVelAxis_0.BackColor = System.Drawing.SystemColors.Window
        Me._T_StrVelAxis_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_StrVelAxis_0.Font = New System.Drawing.Font("SimSun", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._T_StrVelAxis_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_StrVelAxis.SetIndex(Me._T_StrVelAxis_0, CType(0, Short))
        Me._T_StrVelAxis_0.Location = New System.Drawing.Point(56, 48)
        Me._T_StrVelAxis_0.MaxLength = 0
        Me._T_StrVelAxis_0.Name = "_T_StrVelAxis_0"
        Me._T_StrVelAxis_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_StrVelAxis_0.Size = New System.Drawing.Size(57, 25)
        Me._T_StrVelAxis_0.TabIndex = 41
        Me._T_StrVelAxis_0.Text = "400"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(280, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(49, 17)
        Me.Label10.TabIndex = 62
        Me.Label10.Text = "S段时间"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(200, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(65, 17)
        Me.Label9.TabIndex = 61
        Me.Label9.Text = "总加速时间"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(56, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(57, 17)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "初速度"
        '
        '_Label1_6
        '
        Me._Label1_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_6, CType(6, Short))
        Me._Label1_6.Location = New System.Drawing.Point(8, 128)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(33, 17)
        Me._Label1_6.TabIndex = 11
        Me._Label1_6.Text = "第3轴"
        '
        '_Label1_5
        '
        Me._Label1_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_5, CType(5, Short))
        Me._Label1_5.Location = New System.Drawing.Point(8, 104)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(33, 17)
        Me._Label1_5.TabIndex = 10
        Me._Label1_5.Text = "第2轴"
        Me._Label1_5.Visible = False
        '
        '_Label1_4
        '
        Me._Label1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_4, CType(4, Short))
        Me._Label1_4.Location = New System.Drawing.Point(8, 80)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(33, 17)
        Me._Label1_4.TabIndex = 9
        Me._Label1_4.Text = "第1轴"
        '
        '_Label1_3
        '
        Me._Label1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_3, CType(3, Short))
        Me._Label1_3.Location = New System.Drawing.Point(8, 56)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(33, 17)
        Me._Label1_3.TabIndex = 8
        Me._Label1_3.Text = "第0轴"
        '
        '_Label1_2
        '
        Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_2, CType(2, Short))
        Me._Label1_2.Location = New System.Drawing.Point(410, 24)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(56, 17)
        Me._Label1_2.TabIndex = 7
        Me._Label1_2.Text = "运行方向"
        Me._Label1_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
        Me._Label1_1.Location = New System.Drawing.Point(344, 24)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(57, 17)
        Me._Label1_1.TabIndex = 6
        Me._Label1_1.Text = "终点位置"
        Me._Label1_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
        Me._Label1_0.Location = New System.Drawing.Point(128, 24)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(57, 17)
        Me._Label1_0.TabIndex = 5
        Me._Label1_0.Text = "驱动速度"
        Me._Label1_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.OB_EmgStop)
        Me.Frame4.Controls.Add(Me.OB_DecelStop)
        Me.Frame4.ForeColor = System.Drawing.Color.Blue
        Me.Frame4.Location = New System.Drawing.Point(16, 352)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(145, 73)
        Me.Frame4.TabIndex = 3
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "制运方式选择"
        '
        'OB_EmgStop
        '
        Me.OB_EmgStop.BackColor = System.Drawing.SystemColors.Control
        Me.OB_EmgStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.OB_EmgStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OB_EmgStop.Location = New System.Drawing.Point(16, 48)
        Me.OB_EmgStop.Name = "OB_EmgStop"
        Me.OB_EmgStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OB_EmgStop.Size = New System.Drawing.Size(73, 17)
        Me.OB_EmgStop.TabIndex = 47
        Me.OB_EmgStop.TabStop = True
        Me.OB_EmgStop.Text = "立即停止"
        Me.OB_EmgStop.UseVisualStyleBackColor = False
        '
        'OB_DecelStop
        '
        Me.OB_DecelStop.BackColor = System.Drawing.SystemColors.Control
        Me.OB_DecelStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.OB_DecelStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OB_DecelStop.Location = New System.Drawing.Point(16, 24)
        Me.OB_DecelStop.Name = "OB_DecelStop"
        Me.OB_DecelStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OB_DecelStop.Size = New System.Drawing.Size(73, 17)
        Me.OB_DecelStop.TabIndex = 46
        Me.OB_DecelStop.TabStop = True
        Me.OB_DecelStop.Text = "减速停止"
        Me.OB_DecelStop.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.OB_ContraPosMove)
        Me.Frame3.Controls.Add(Me.OB_RealPosMotion)
        Me.Frame3.ForeColor = System.Drawing.Color.Blue
        Me.Frame3.Location = New System.Drawing.Point(16, 256)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(145, 81)
        Me.Frame3.TabIndex = 2
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "位移方式选择"
        '
        'OB_ContraPosMove
        '
        Me.OB_ContraPosMove.BackColor = System.Drawing.SystemColors.Control
        Me.OB_ContraPosMove.Cursor = System.Windows.Forms.Cursors.Default
        Me.OB_ContraPosMove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OB_ContraPosMove.Location = New System.Drawing.Point(24, 24)
        Me.OB_ContraPosMove.Name = "OB_ContraPosMove"
        Me.OB_ContraPosMove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OB_ContraPosMove.Size = New System.Drawing.Size(97, 17)
        Me.OB_ContraPosMove.TabIndex = 40
        Me.OB_ContraPosMove.TabStop = True
        Me.OB_ContraPosMove.Text = "相对位移运动"
        Me.OB_ContraPosMove.UseVisualStyleBackColor = False
        '
        'OB_RealPosMotion
        '
        Me.OB_RealPosMotion.BackColor = System.Drawing.SystemColors.Control
        Me.OB_RealPosMotion.Cursor = System.Windows.Forms.Cursors.Default
        Me.OB_RealPosMotion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OB_RealPosMotion.Location = New System.Drawing.Point(24, 48)
        Me.OB_RealPosMotion.Name = "OB_RealPosMotion"
        Me.OB_RealPosMotion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OB_RealPosMotion.Size = New System.Drawing.Size(105, 17)
        Me.OB_RealPosMotion.TabIndex = 39
        Me.OB_RealPosMotion.TabStop = True
        Me.OB_RealPosMotion.Text = "绝对位移运动"
        Me.OB_RealPosMotion.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.OB_ArcInte)
        Me.Frame2.Controls.Add(Me.OB_LinearInte)
        Me.Frame2.Controls.Add(Me.OB_FixedMove)
        Me.Frame2.Controls.Add(Me.OB_ContiMove)
        Me.Frame2.Controls.Add(Me.OB_HomeMove)
        Me.Frame2.ForeColor = System.Drawing.Color.Blue
        Me.Frame2.Location = New System.Drawing.Point(16, 104)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(145, 145)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "运动方式选择"
        '
        'OB_ArcInte
        '
        Me.OB_ArcInte.BackColor = System.Drawing.SystemColors.Control
        Me.OB_ArcInte.Cursor = System.Windows.Forms.Cursors.Default
        Me.OB_ArcInte.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OB_ArcInte.Location = New System.Drawing.Point(32, 120)
        Me.OB_ArcInte.Name = "OB_ArcInte"
        Me.OB_ArcInte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OB_ArcInte.Size = New System.Drawing.Size(73, 17)
        Me.OB_ArcInte.TabIndex = 38
        Me.OB_ArcInte.TabStop = True
        Me.OB_ArcInte.Text = "圆弧插补"
        Me.OB_ArcInte.UseVisualStyleBackColor = False
        '
        'OB_LinearInte
        '
        Me.OB_LinearInte.BackColor = System.Drawing.SystemColors.Control
        Me.OB_LinearInte.Cursor = System.Windows.Forms.Cursors.Default
        Me.OB_LinearInte.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OB_LinearInte.Location = New System.Drawing.Point(32, 96)
        Me.OB_LinearInte.Name = "OB_LinearInte"
        Me.OB_LinearInte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OB_LinearInte.Size = New System.Drawing.Size(73, 17)
        Me.OB_LinearInte.TabIndex = 37
        Me.OB_LinearInte.TabStop = True
        Me.OB_LinearInte.Text = "线性插补"
        Me.OB_LinearInte.UseVisualStyleBackColor = False
        '
        'OB_FixedMove
        '
        Me.OB_FixedMove.BackColor = System.Drawing.SystemColors.Control
        Me.OB_FixedMove.Cursor = System.Windows.Forms.Cursors.Default
        Me.OB_FixedMove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OB_FixedMove.Location = New System.Drawing.Point(32, 72)
        Me.OB_FixedMove.Name = "OB_FixedMove"
        Me.OB_FixedMove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OB_FixedMove.Size = New System.Drawing.Size(73, 17)
        Me.OB_FixedMove.TabIndex = 36
        Me.OB_FixedMove.TabStop = True
        Me.OB_FixedMove.Text = "定长运动"
        Me.OB_FixedMove.UseVisualStyleBackColor = False
        '
        'OB_ContiMove
        '
        Me.OB_ContiMove.BackColor = System.Drawing.SystemColors.Control
        Me.OB_ContiMove.Cursor = System.Windows.Forms.Cursors.Default
        Me.OB_ContiMove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OB_ContiMove.Location = New System.Drawing.Point(32, 48)
        Me.OB_ContiMove.Name = "OB_ContiMove"
        Me.OB_ContiMove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OB_ContiMove.Size = New System.Drawing.Size(81, 17)
        Me.OB_ContiMove.TabIndex = 35
        Me.OB_ContiMove.TabStop = True
        Me.OB_ContiMove.Text = "连续运动"
        Me.OB_ContiMove.UseVisualStyleBackColor = False
        '
        'OB_HomeMove
        '
        Me.OB_HomeMove.BackColor = System.Drawing.SystemColors.Control
        Me.OB_HomeMove.Cursor = System.Windows.Forms.Cursors.Default
        Me.OB_HomeMove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OB_HomeMove.Location = New System.Drawing.Point(32, 24)
        Me.OB_HomeMove.Name = "OB_HomeMove"
        Me.OB_HomeMove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OB_HomeMove.Size = New System.Drawing.Size(73, 17)
        Me.OB_HomeMove.TabIndex = 34
        Me.OB_HomeMove.TabStop = True
        Me.OB_HomeMove.Text = "回原点"
        Me.OB_HomeMove.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me._ChB_MotionAxis_3)
        Me.Frame1.Controls.Add(Me._ChB_MotionAxis_2)
        Me.Frame1.Controls.Add(Me._ChB_MotionAxis_1)
        Me.Frame1.Controls.Add(Me._ChB_MotionAxis_0)
        Me.Frame1.ForeColor = System.Drawing.Color.Blue
        Me.Frame1.Location = New System.Drawing.Point(16, 24)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(145, 65)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "运动轴选择"
        '
        '_ChB_MotionAxis_3
        '
        Me._ChB_MotionAxis_3.BackColor = System.Drawing.SystemColors.Control
        Me._ChB_MotionAxis_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._ChB_MotionAxis_3.Enabled = False
        Me._ChB_MotionAxis_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChB_MotionAxis.SetIndex(Me._ChB_MotionAxis_3, CType(3, Short))
        Me._ChB_MotionAxis_3.Location = New System.Drawing.Point(72, 48)
        Me._ChB_MotionAxis_3.Name = "_ChB_MotionAxis_3"
        Me._ChB_MotionAxis_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ChB_MotionAxis_3.Size = New System.Drawing.Size(57, 17)
        Me._ChB_MotionAxis_3.TabIndex = 100
        Me._ChB_MotionAxis_3.Text = "第3轴"
        Me._ChB_MotionAxis_3.UseVisualStyleBackColor = False
        Me._ChB_MotionAxis_3.Visible = False
        '
        '_ChB_MotionAxis_2
        '
        Me._ChB_MotionAxis_2.BackColor = System.Drawing.SystemColors.Control
        Me._ChB_MotionAxis_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._ChB_MotionAxis_2.Enabled = False
        Me._ChB_MotionAxis_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChB_MotionAxis.SetIndex(Me._ChB_MotionAxis_2, CType(2, Short))
        Me._ChB_MotionAxis_2.Location = New System.Drawing.Point(8, 48)
        Me._ChB_MotionAxis_2.Name = "_ChB_MotionAxis_2"
        Me._ChB_MotionAxis_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ChB_MotionAxis_2.Size = New System.Drawing.Size(57, 17)
        Me._ChB_MotionAxis_2.TabIndex = 99
        Me._ChB_MotionAxis_2.Text = "第2轴"
        Me._ChB_MotionAxis_2.UseVisualStyleBackColor = False
        Me._ChB_MotionAxis_2.Visible = False
        '
        '_ChB_MotionAxis_1
        '
        Me._ChB_MotionAxis_1.BackColor = System.Drawing.SystemColors.Control
        Me._ChB_MotionAxis_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._ChB_MotionAxis_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChB_MotionAxis.SetIndex(Me._ChB_MotionAxis_1, CType(1, Short))
        Me._ChB_MotionAxis_1.Location = New System.Drawing.Point(72, 24)
        Me._ChB_MotionAxis_1.Name = "_ChB_MotionAxis_1"
        Me._ChB_MotionAxis_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ChB_MotionAxis_1.Size = New System.Drawing.Size(57, 17)
        Me._ChB_MotionAxis_1.TabIndex = 98
        Me._ChB_MotionAxis_1.Text = "第1轴"
        Me._ChB_MotionAxis_1.UseVisualStyleBackColor = False
        '
        '_ChB_MotionAxis_0
        '
        Me._ChB_MotionAxis_0.BackColor = System.Drawing.SystemColors.Control
        Me._ChB_MotionAxis_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._ChB_MotionAxis_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChB_MotionAxis.SetIndex(Me._ChB_MotionAxis_0, CType(0, Short))
        Me._ChB_MotionAxis_0.Location = New System.Drawing.Point(16, 24)
        Me._ChB_MotionAxis_0.Name = "_ChB_MotionAxis_0"
        Me._ChB_MotionAxis_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._ChB_MotionAxis_0.Size = New System.Drawing.Size(57, 17)
        Me._ChB_MotionAxis_0.TabIndex = 33
        Me._ChB_MotionAxis_0.Text = "第0轴"
        Me._ChB_MotionAxis_0.UseVisualStyleBackColor = False
        '
        'LabelPrebuf
        '
        Me.LabelPrebuf.BackColor = System.Drawing.SystemColors.Control
        Me.LabelPrebuf.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelPrebuf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelPrebuf.Location = New System.Drawing.Point(296, 568)
        Me.LabelPrebuf.Name = "LabelPrebuf"
        Me.LabelPrebuf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelPrebuf.Size = New System.Drawing.Size(137, 25)
        Me.LabelPrebuf.TabIndex = 122
        Me.LabelPrebuf.Text = "Prebuf"
        Me.LabelPrebuf.Visible = False
        '
        'LabelScale
        '
        Me.LabelScale.BackColor = System.Drawing.SystemColors.Control
        Me.LabelScale.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelScale.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelScale.Location = New System.Drawing.Point(256, 536)
        Me.LabelScale.Name = "LabelScale"
        Me.LabelScale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelScale.Size = New System.Drawing.Size(161, 25)
        Me.LabelScale.TabIndex = 119
        Me.LabelScale.Text = "LabelScale"
        Me.LabelScale.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(320, -16)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(29, 12)
        Me.Label14.TabIndex = 113
        Me.Label14.Text = "SAcc"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(216, -16)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(23, 12)
        Me.Label13.TabIndex = 111
        Me.Label13.Text = "Dec"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(104, -16)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(23, 12)
        Me.Label12.TabIndex = 109
        Me.Label12.Text = "Acc"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(-8, -16)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(17, 12)
        Me.Label11.TabIndex = 107
        Me.Label11.Text = "VH"
        '
        'LabelPrereg
        '
        Me.LabelPrereg.BackColor = System.Drawing.SystemColors.Control
        Me.LabelPrereg.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelPrereg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelPrereg.Location = New System.Drawing.Point(536, 512)
        Me.LabelPrereg.Name = "LabelPrereg"
        Me.LabelPrereg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelPrereg.Size = New System.Drawing.Size(49, 25)
        Me.LabelPrereg.TabIndex = 104
        Me.LabelPrereg.Text = "Prebuff"
        Me.LabelPrereg.Visible = False
        '
        'MotionForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(671, 538)
        Me.Controls.Add(Me._TextPclEncoder_0)
        Me.Controls.Add(Me.CommandCloseTimer)
        Me.Controls.Add(Me.Frame11)
        Me.Controls.Add(Me.CommandCstop)
        Me.Controls.Add(Me.CommandCstart)
        Me.Controls.Add(Me._TextPclEncoder_3)
        Me.Controls.Add(Me._TextPclEncoder_2)
        Me.Controls.Add(Me._TextPclEncoder_1)
        Me.Controls.Add(Me.CommandCycleMove)
        Me.Controls.Add(Me.commandIntP45)
        Me.Controls.Add(Me.Frame10)
        Me.Controls.Add(Me.CB_LoadMotPara)
        Me.Controls.Add(Me.CB_SaveMotPara)
        Me.Controls.Add(Me.Frame12)
        Me.Controls.Add(Me.CB_ClrPos)
        Me.Controls.Add(Me.CB_DynaDec)
        Me.Controls.Add(Me.CB_DynaAcc)
        Me.Controls.Add(Me.CB_Stop)
        Me.Controls.Add(Me.CB_Start)
        Me.Controls.Add(Me.Frame9)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.LabelPrebuf)
        Me.Controls.Add(Me.LabelScale)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.LabelPrereg)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.Name = "MotionForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "运动操作测试"
        Me.Frame11.ResumeLayout(False)
        Me.Frame10.ResumeLayout(False)
        Me.Frame12.ResumeLayout(False)
        Me.Frame9.ResumeLayout(False)
        Me.Frame8.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        CType(Me.ChB_MotionAxis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoB_DirAxis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptionScale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.T_ArcCenter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.T_ArcEndPos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.T_EndPosAxis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.T_MaxVelAxis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.T_PosAxis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.T_SpeedAxis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.T_StrVelAxis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.T_TaccAxis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.T_TsaccAxis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextPclEncoder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
