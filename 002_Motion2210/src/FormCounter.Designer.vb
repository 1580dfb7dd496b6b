<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FormCounter
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents _OptionAutoLatch_1 As System.Windows.Forms.RadioButton
	Public WithEvents _OptionAutoLatch_0 As System.Windows.Forms.RadioButton
	Public WithEvents Frame11 As System.Windows.Forms.GroupBox
	Public WithEvents CommandEZmdoe As System.Windows.Forms.Button
	Public WithEvents TextLTCmode As System.Windows.Forms.TextBox
	Public WithEvents TextEZmode As System.Windows.Forms.TextBox
	Public WithEvents TextRenv3 As System.Windows.Forms.TextBox
	Public WithEvents TextELL As System.Windows.Forms.TextBox
	Public WithEvents CommandCLS As System.Windows.Forms.Button
	Public WithEvents CommandLeclogic As System.Windows.Forms.Button
	Public WithEvents CommandCh As System.Windows.Forms.Button
	Public WithEvents TextGin As System.Windows.Forms.TextBox
	Public WithEvents TextGout As System.Windows.Forms.TextBox
	Public WithEvents CommandPLDsetReg As System.Windows.Forms.Button
	Public WithEvents TextCMR As System.Windows.Forms.TextBox
	Public WithEvents TextSEL As System.Windows.Forms.TextBox
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents CommandConfigureCounter As System.Windows.Forms.Button
	Public WithEvents _S_ClsCounter_0 As System.Windows.Forms.Label
	Public WithEvents _S_ClsCounterState_0 As System.Windows.Forms.Label
	Public WithEvents _Label1_16 As System.Windows.Forms.Label
	Public WithEvents _Label1_15 As System.Windows.Forms.Label
	Public WithEvents _Label1_14 As System.Windows.Forms.Label
	Public WithEvents _Label1_7 As System.Windows.Forms.Label
	Public WithEvents _Label1_5 As System.Windows.Forms.Label
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents _Label1_13 As System.Windows.Forms.Label
	Public WithEvents _S_Trigger_0 As System.Windows.Forms.Label
	Public WithEvents _Label1_17 As System.Windows.Forms.Label
	Public WithEvents _S_TriggerState_0 As System.Windows.Forms.Label
	Public WithEvents _S_TriggerState_3 As System.Windows.Forms.Label
	Public WithEvents _S_TriggerState_2 As System.Windows.Forms.Label
	Public WithEvents _S_TriggerState_1 As System.Windows.Forms.Label
	Public WithEvents _S_Trigger_1 As System.Windows.Forms.Label
	Public WithEvents _S_Trigger_2 As System.Windows.Forms.Label
	Public WithEvents _S_Trigger_3 As System.Windows.Forms.Label
	Public WithEvents _S_ClsCounterState_1 As System.Windows.Forms.Label
	Public WithEvents _S_ClsCounterState_2 As System.Windows.Forms.Label
	Public WithEvents _S_ClsCounterState_3 As System.Windows.Forms.Label
	Public WithEvents _S_ClsCounter_1 As System.Windows.Forms.Label
	Public WithEvents _S_ClsCounter_2 As System.Windows.Forms.Label
	Public WithEvents _S_ClsCounter_3 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents TextLatchResult As System.Windows.Forms.TextBox
	Public WithEvents commandResetTriggerFlag As System.Windows.Forms.Button
	Public WithEvents commandResetClsCounter As System.Windows.Forms.Button
	Public WithEvents commandClearCounter As System.Windows.Forms.Button
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents _T_LatchAxis_3 As System.Windows.Forms.TextBox
	Public WithEvents _T_LatchAxis_2 As System.Windows.Forms.TextBox
	Public WithEvents _T_LatchAxis_1 As System.Windows.Forms.TextBox
	Public WithEvents _T_PosAxis_3 As System.Windows.Forms.TextBox
	Public WithEvents _T_PosAxis_2 As System.Windows.Forms.TextBox
	Public WithEvents _T_PosAxis_1 As System.Windows.Forms.TextBox
	Public WithEvents _T_LatchAxis_0 As System.Windows.Forms.TextBox
	Public WithEvents _T_PosAxis_0 As System.Windows.Forms.TextBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents _Label1_21 As System.Windows.Forms.Label
	Public WithEvents _Label1_20 As System.Windows.Forms.Label
	Public WithEvents _Label1_19 As System.Windows.Forms.Label
	Public WithEvents _Label1_18 As System.Windows.Forms.Label
	Public WithEvents Frame9 As System.Windows.Forms.GroupBox
	Public WithEvents LabelRenv3 As System.Windows.Forms.Label
	Public WithEvents LabelGout As System.Windows.Forms.Label
	Public WithEvents LabelGin As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents LabelELL As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents LabelSEL As System.Windows.Forms.Label
	Public WithEvents LabelCMR As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents OptionAutoLatch As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents S_ClsCounter As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents S_ClsCounterState As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents S_Trigger As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents S_TriggerState As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents T_LatchAxis As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents T_PosAxis As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'注意: 以下过程是 Windows 窗体设计器所必需的
	'可以使用 Windows 窗体设计器修改它。  不要
	'使用代码编辑器修改它。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormCounter))
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Frame11 = New System.Windows.Forms.GroupBox
        Me._OptionAutoLatch_1 = New System.Windows.Forms.RadioButton
        Me._OptionAutoLatch_0 = New System.Windows.Forms.RadioButton
        Me.CommandEZmdoe = New System.Windows.Forms.Button
        Me.TextLTCmode = New System.Windows.Forms.TextBox
        Me.TextEZmode = New System.Windows.Forms.TextBox
        Me.TextRenv3 = New System.Windows.Forms.TextBox
        Me.TextELL = New System.Windows.Forms.TextBox
        Me.CommandCLS = New System.Windows.Forms.Button
        Me.CommandLeclogic = New System.Windows.Forms.Button
        Me.CommandCh = New System.Windows.Forms.Button
        Me.TextGin = New System.Windows.Forms.TextBox
        Me.TextGout = New System.Windows.Forms.TextBox
        Me.CommandPLDsetReg = New System.Windows.Forms.Button
        Me.TextCMR = New System.Windows.Forms.TextBox
        Me.TextSEL = New System.Windows.Forms.TextBox
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.CommandConfigureCounter = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me._S_ClsCounter_0 = New System.Windows.Forms.Label
        Me._S_ClsCounterState_0 = New System.Windows.Forms.Label
        Me._Label1_16 = New System.Windows.Forms.Label
        Me._Label1_15 = New System.Windows.Forms.Label
        Me._Label1_14 = New System.Windows.Forms.Label
        Me._Label1_7 = New System.Windows.Forms.Label
        Me._Label1_5 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me._Label1_13 = New System.Windows.Forms.Label
        Me._S_Trigger_0 = New System.Windows.Forms.Label
        Me._Label1_17 = New System.Windows.Forms.Label
        Me._S_TriggerState_0 = New System.Windows.Forms.Label
        Me._S_TriggerState_3 = New System.Windows.Forms.Label
        Me._S_TriggerState_2 = New System.Windows.Forms.Label
        Me._S_TriggerState_1 = New System.Windows.Forms.Label
        Me._S_Trigger_1 = New System.Windows.Forms.Label
        Me._S_Trigger_2 = New System.Windows.Forms.Label
        Me._S_Trigger_3 = New System.Windows.Forms.Label
        Me._S_ClsCounterState_1 = New System.Windows.Forms.Label
        Me._S_ClsCounterState_2 = New System.Windows.Forms.Label
        Me._S_ClsCounterState_3 = New System.Windows.Forms.Label
        Me._S_ClsCounter_1 = New System.Windows.Forms.Label
        Me._S_ClsCounter_2 = New System.Windows.Forms.Label
        Me._S_ClsCounter_3 = New System.Windows.Forms.Label
        Me.TextLatchResult = New System.Windows.Forms.TextBox
        Me.commandResetTriggerFlag = New System.Windows.Forms.Button
        Me.commandResetClsCounter = New System.Windows.Forms.Button
        Me.commandClearCounter = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Frame9 = New System.Windows.Forms.GroupBox
        Me._T_LatchAxis_3 = New System.Windows.Forms.TextBox
        Me._T_LatchAxis_2 = New System.Windows.Forms.TextBox
        Me._T_LatchAxis_1 = New System.Windows.Forms.TextBox
        Me._T_PosAxis_3 = New System.Windows.Forms.TextBox
        Me._T_PosAxis_2 = New System.Windows.Forms.TextBox
        Me._T_PosAxis_1 = New System.Windows.Forms.TextBox
        Me._T_LatchAxis_0 = New System.Windows.Forms.TextBox
        Me._T_PosAxis_0 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me._Label1_21 = New System.Windows.Forms.Label
        Me._Label1_20 = New System.Windows.Forms.Label
        Me._Label1_19 = New System.Windows.Forms.Label
        Me._Label1_18 = New System.Windows.Forms.Label
        Me.LabelRenv3 = New System.Windows.Forms.Label
        Me.LabelGout = New System.Windows.Forms.Label
        Me.LabelGin = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.LabelELL = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.LabelSEL = New System.Windows.Forms.Label
        Me.LabelCMR = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.OptionAutoLatch = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.S_ClsCounter = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.S_ClsCounterState = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.S_Trigger = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.S_TriggerState = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.T_LatchAxis = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.T_PosAxis = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Frame11.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.SuspendLayout()
        Me.ToolTip1.Active = True
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptionAutoLatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S_ClsCounter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S_ClsCounterState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S_Trigger, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S_TriggerState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.T_LatchAxis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.T_PosAxis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Text = "计数功能测试"
        Me.ClientSize = New System.Drawing.Size(623, 539)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Icon = CType(resources.GetObject("FormCounter.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.MinimizeBox = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "FormCounter"
        Me.Frame11.Text = "读数方式"
        Me.Frame11.ForeColor = System.Drawing.Color.Blue
        Me.Frame11.Size = New System.Drawing.Size(105, 49)
        Me.Frame11.Location = New System.Drawing.Point(16, 392)
        Me.Frame11.TabIndex = 47
        Me.Frame11.BackColor = System.Drawing.SystemColors.Control
        Me.Frame11.Enabled = True
        Me.Frame11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame11.Visible = True
        Me.Frame11.Name = "Frame11"
        Me._OptionAutoLatch_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._OptionAutoLatch_1.Text = "手动读数"
        Me._OptionAutoLatch_1.Size = New System.Drawing.Size(73, 17)
        Me._OptionAutoLatch_1.Location = New System.Drawing.Point(16, 32)
        Me._OptionAutoLatch_1.TabIndex = 49
        Me._OptionAutoLatch_1.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._OptionAutoLatch_1.BackColor = System.Drawing.SystemColors.Control
        Me._OptionAutoLatch_1.CausesValidation = True
        Me._OptionAutoLatch_1.Enabled = True
        Me._OptionAutoLatch_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptionAutoLatch_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptionAutoLatch_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptionAutoLatch_1.Appearance = System.Windows.Forms.Appearance.Normal
        Me._OptionAutoLatch_1.TabStop = True
        Me._OptionAutoLatch_1.Checked = False
        Me._OptionAutoLatch_1.Visible = True
        Me._OptionAutoLatch_1.Name = "_OptionAutoLatch_1"
        Me._OptionAutoLatch_0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._OptionAutoLatch_0.Text = "自动读数"
        Me._OptionAutoLatch_0.Size = New System.Drawing.Size(73, 17)
        Me._OptionAutoLatch_0.Location = New System.Drawing.Point(16, 16)
        Me._OptionAutoLatch_0.TabIndex = 48
        Me._OptionAutoLatch_0.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._OptionAutoLatch_0.BackColor = System.Drawing.SystemColors.Control
        Me._OptionAutoLatch_0.CausesValidation = True
        Me._OptionAutoLatch_0.Enabled = True
        Me._OptionAutoLatch_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptionAutoLatch_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptionAutoLatch_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptionAutoLatch_0.Appearance = System.Windows.Forms.Appearance.Normal
        Me._OptionAutoLatch_0.TabStop = True
        Me._OptionAutoLatch_0.Checked = False
        Me._OptionAutoLatch_0.Visible = True
        Me._OptionAutoLatch_0.Name = "_OptionAutoLatch_0"
        Me.CommandEZmdoe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CommandEZmdoe.Text = "EZmode"
        Me.CommandEZmdoe.Size = New System.Drawing.Size(49, 17)
        Me.CommandEZmdoe.Location = New System.Drawing.Point(328, 8)
        Me.CommandEZmdoe.TabIndex = 58
        Me.CommandEZmdoe.Visible = False
        Me.CommandEZmdoe.BackColor = System.Drawing.SystemColors.Control
        Me.CommandEZmdoe.CausesValidation = True
        Me.CommandEZmdoe.Enabled = True
        Me.CommandEZmdoe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandEZmdoe.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandEZmdoe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandEZmdoe.TabStop = True
        Me.CommandEZmdoe.Name = "CommandEZmdoe"
        Me.TextLTCmode.AutoSize = False
        Me.TextLTCmode.Size = New System.Drawing.Size(33, 19)
        Me.TextLTCmode.Location = New System.Drawing.Point(272, 8)
        Me.TextLTCmode.TabIndex = 57
        Me.TextLTCmode.Text = "0"
        Me.TextLTCmode.Visible = False
        Me.TextLTCmode.AcceptsReturn = True
        Me.TextLTCmode.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TextLTCmode.BackColor = System.Drawing.SystemColors.Window
        Me.TextLTCmode.CausesValidation = True
        Me.TextLTCmode.Enabled = True
        Me.TextLTCmode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextLTCmode.HideSelection = True
        Me.TextLTCmode.ReadOnly = False
        Me.TextLTCmode.MaxLength = 0
        Me.TextLTCmode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextLTCmode.MultiLine = False
        Me.TextLTCmode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextLTCmode.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.TextLTCmode.TabStop = True
        Me.TextLTCmode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TextLTCmode.Name = "TextLTCmode"
        Me.TextEZmode.AutoSize = False
        Me.TextEZmode.Size = New System.Drawing.Size(49, 19)
        Me.TextEZmode.Location = New System.Drawing.Point(200, 8)
        Me.TextEZmode.TabIndex = 56
        Me.TextEZmode.Text = "0"
        Me.TextEZmode.Visible = False
        Me.TextEZmode.AcceptsReturn = True
        Me.TextEZmode.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TextEZmode.BackColor = System.Drawing.SystemColors.Window
        Me.TextEZmode.CausesValidation = True
        Me.TextEZmode.Enabled = True
        Me.TextEZmode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextEZmode.HideSelection = True
        Me.TextEZmode.ReadOnly = False
        Me.TextEZmode.MaxLength = 0
        Me.TextEZmode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextEZmode.MultiLine = False
        Me.TextEZmode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextEZmode.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.TextEZmode.TabStop = True
        Me.TextEZmode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TextEZmode.Name = "TextEZmode"
        Me.TextRenv3.AutoSize = False
        Me.TextRenv3.Size = New System.Drawing.Size(57, 18)
        Me.TextRenv3.Location = New System.Drawing.Point(360, 352)
        Me.TextRenv3.TabIndex = 54
        Me.TextRenv3.Text = "0"
        Me.TextRenv3.Visible = False
        Me.TextRenv3.AcceptsReturn = True
        Me.TextRenv3.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TextRenv3.BackColor = System.Drawing.SystemColors.Window
        Me.TextRenv3.CausesValidation = True
        Me.TextRenv3.Enabled = True
        Me.TextRenv3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextRenv3.HideSelection = True
        Me.TextRenv3.ReadOnly = False
        Me.TextRenv3.MaxLength = 0
        Me.TextRenv3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextRenv3.MultiLine = False
        Me.TextRenv3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextRenv3.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.TextRenv3.TabStop = True
        Me.TextRenv3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TextRenv3.Name = "TextRenv3"
        Me.TextELL.AutoSize = False
        Me.TextELL.Size = New System.Drawing.Size(57, 18)
        Me.TextELL.Location = New System.Drawing.Point(528, 456)
        Me.TextELL.TabIndex = 53
        Me.TextELL.Text = "0"
        Me.TextELL.Visible = False
        Me.TextELL.AcceptsReturn = True
        Me.TextELL.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TextELL.BackColor = System.Drawing.SystemColors.Window
        Me.TextELL.CausesValidation = True
        Me.TextELL.Enabled = True
        Me.TextELL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextELL.HideSelection = True
        Me.TextELL.ReadOnly = False
        Me.TextELL.MaxLength = 0
        Me.TextELL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextELL.MultiLine = False
        Me.TextELL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextELL.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.TextELL.TabStop = True
        Me.TextELL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TextELL.Name = "TextELL"
        Me.CommandCLS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CommandCLS.Text = "清空"
        Me.CommandCLS.Size = New System.Drawing.Size(65, 25)
        Me.CommandCLS.Location = New System.Drawing.Point(280, 400)
        Me.CommandCLS.TabIndex = 52
        Me.CommandCLS.BackColor = System.Drawing.SystemColors.Control
        Me.CommandCLS.CausesValidation = True
        Me.CommandCLS.Enabled = True
        Me.CommandCLS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandCLS.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandCLS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandCLS.TabStop = True
        Me.CommandCLS.Name = "CommandCLS"
        Me.CommandLeclogic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CommandLeclogic.Text = "LedLg0"
        Me.CommandLeclogic.Size = New System.Drawing.Size(49, 13)
        Me.CommandLeclogic.Location = New System.Drawing.Point(528, 504)
        Me.CommandLeclogic.TabIndex = 51
        Me.CommandLeclogic.Visible = False
        Me.CommandLeclogic.BackColor = System.Drawing.SystemColors.Control
        Me.CommandLeclogic.CausesValidation = True
        Me.CommandLeclogic.Enabled = True
        Me.CommandLeclogic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandLeclogic.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandLeclogic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandLeclogic.TabStop = True
        Me.CommandLeclogic.Name = "CommandLeclogic"
        Me.CommandCh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CommandCh.Text = "LTC0"
        Me.CommandCh.Size = New System.Drawing.Size(49, 13)
        Me.CommandCh.Location = New System.Drawing.Point(528, 488)
        Me.CommandCh.TabIndex = 50
        Me.CommandCh.Visible = False
        Me.CommandCh.BackColor = System.Drawing.SystemColors.Control
        Me.CommandCh.CausesValidation = True
        Me.CommandCh.Enabled = True
        Me.CommandCh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandCh.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandCh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandCh.TabStop = True
        Me.CommandCh.Name = "CommandCh"
        Me.TextGin.AutoSize = False
        Me.TextGin.Size = New System.Drawing.Size(57, 18)
        Me.TextGin.Location = New System.Drawing.Point(536, 336)
        Me.TextGin.TabIndex = 46
        Me.TextGin.Text = "0"
        Me.TextGin.Visible = False
        Me.TextGin.AcceptsReturn = True
        Me.TextGin.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TextGin.BackColor = System.Drawing.SystemColors.Window
        Me.TextGin.CausesValidation = True
        Me.TextGin.Enabled = True
        Me.TextGin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextGin.HideSelection = True
        Me.TextGin.ReadOnly = False
        Me.TextGin.MaxLength = 0
        Me.TextGin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextGin.MultiLine = False
        Me.TextGin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextGin.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.TextGin.TabStop = True
        Me.TextGin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TextGin.Name = "TextGin"
        Me.TextGout.AutoSize = False
        Me.TextGout.Size = New System.Drawing.Size(57, 18)
        Me.TextGout.Location = New System.Drawing.Point(536, 232)
        Me.TextGout.TabIndex = 45
        Me.TextGout.Text = "0"
        Me.TextGout.Visible = False
        Me.TextGout.AcceptsReturn = True
        Me.TextGout.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TextGout.BackColor = System.Drawing.SystemColors.Window
        Me.TextGout.CausesValidation = True
        Me.TextGout.Enabled = True
        Me.TextGout.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextGout.HideSelection = True
        Me.TextGout.ReadOnly = False
        Me.TextGout.MaxLength = 0
        Me.TextGout.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextGout.MultiLine = False
        Me.TextGout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextGout.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.TextGout.TabStop = True
        Me.TextGout.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TextGout.Name = "TextGout"
        Me.CommandPLDsetReg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CommandPLDsetReg.Text = "set"
        Me.CommandPLDsetReg.Size = New System.Drawing.Size(49, 33)
        Me.CommandPLDsetReg.Location = New System.Drawing.Point(360, 392)
        Me.CommandPLDsetReg.TabIndex = 38
        Me.CommandPLDsetReg.Visible = False
        Me.CommandPLDsetReg.BackColor = System.Drawing.SystemColors.Control
        Me.CommandPLDsetReg.CausesValidation = True
        Me.CommandPLDsetReg.Enabled = True
        Me.CommandPLDsetReg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandPLDsetReg.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandPLDsetReg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandPLDsetReg.TabStop = True
        Me.CommandPLDsetReg.Name = "CommandPLDsetReg"
        Me.TextCMR.AutoSize = False
        Me.TextCMR.Size = New System.Drawing.Size(57, 18)
        Me.TextCMR.Location = New System.Drawing.Point(360, 224)
        Me.TextCMR.TabIndex = 33
        Me.TextCMR.Text = "0"
        Me.TextCMR.Visible = False
        Me.TextCMR.AcceptsReturn = True
        Me.TextCMR.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TextCMR.BackColor = System.Drawing.SystemColors.Window
        Me.TextCMR.CausesValidation = True
        Me.TextCMR.Enabled = True
        Me.TextCMR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextCMR.HideSelection = True
        Me.TextCMR.ReadOnly = False
        Me.TextCMR.MaxLength = 0
        Me.TextCMR.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextCMR.MultiLine = False
        Me.TextCMR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextCMR.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.TextCMR.TabStop = True
        Me.TextCMR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TextCMR.Name = "TextCMR"
        Me.TextSEL.AutoSize = False
        Me.TextSEL.Size = New System.Drawing.Size(57, 18)
        Me.TextSEL.Location = New System.Drawing.Point(360, 288)
        Me.TextSEL.TabIndex = 32
        Me.TextSEL.Text = "0"
        Me.TextSEL.Visible = False
        Me.TextSEL.AcceptsReturn = True
        Me.TextSEL.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TextSEL.BackColor = System.Drawing.SystemColors.Window
        Me.TextSEL.CausesValidation = True
        Me.TextSEL.Enabled = True
        Me.TextSEL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextSEL.HideSelection = True
        Me.TextSEL.ReadOnly = False
        Me.TextSEL.MaxLength = 0
        Me.TextSEL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextSEL.MultiLine = False
        Me.TextSEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextSEL.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.TextSEL.TabStop = True
        Me.TextSEL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TextSEL.Name = "TextSEL"
        Me.Text2.AutoSize = False
        Me.Text2.Size = New System.Drawing.Size(57, 18)
        Me.Text2.Location = New System.Drawing.Point(256, 416)
        Me.Text2.TabIndex = 30
        Me.Text2.Text = "Text2"
        Me.Text2.Visible = False
        Me.Text2.AcceptsReturn = True
        Me.Text2.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.Text2.BackColor = System.Drawing.SystemColors.Window
        Me.Text2.CausesValidation = True
        Me.Text2.Enabled = True
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.HideSelection = True
        Me.Text2.ReadOnly = False
        Me.Text2.MaxLength = 0
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.MultiLine = False
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Text2.TabStop = True
        Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Text2.Name = "Text2"
        Me.CommandConfigureCounter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CommandConfigureCounter.Text = "计数器参数配置"
        Me.CommandConfigureCounter.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CommandConfigureCounter.Size = New System.Drawing.Size(113, 41)
        Me.CommandConfigureCounter.Location = New System.Drawing.Point(424, 288)
        Me.CommandConfigureCounter.TabIndex = 28
        Me.CommandConfigureCounter.BackColor = System.Drawing.SystemColors.Control
        Me.CommandConfigureCounter.CausesValidation = True
        Me.CommandConfigureCounter.Enabled = True
        Me.CommandConfigureCounter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandConfigureCounter.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandConfigureCounter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandConfigureCounter.TabStop = True
        Me.CommandConfigureCounter.Name = "CommandConfigureCounter"
        Me.Frame1.Text = "计数器状态"
        Me.Frame1.ForeColor = System.Drawing.Color.Blue
        Me.Frame1.Size = New System.Drawing.Size(193, 105)
        Me.Frame1.Location = New System.Drawing.Point(376, 24)
        Me.Frame1.TabIndex = 19
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Enabled = True
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Visible = True
        Me.Frame1.Name = "Frame1"
        Me._S_ClsCounter_0.BackColor = System.Drawing.Color.Red
        Me._S_ClsCounter_0.Size = New System.Drawing.Size(13, 11)
        Me._S_ClsCounter_0.Location = New System.Drawing.Point(91, 56)
        Me._S_ClsCounter_0.Visible = True
        Me._S_ClsCounter_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_ClsCounter_0.ForeColor = System.Drawing.Color.Black
        Me._S_ClsCounter_0.Text = "_S_ClsCounter_0"
        Me._S_ClsCounter_0.Name = "_S_ClsCounter_0"
        Me._S_ClsCounterState_0.BackColor = System.Drawing.Color.Red
        Me._S_ClsCounterState_0.Size = New System.Drawing.Size(13, 12)
        Me._S_ClsCounterState_0.Location = New System.Drawing.Point(160, 56)
        Me._S_ClsCounterState_0.Visible = True
        Me._S_ClsCounterState_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_ClsCounterState_0.ForeColor = System.Drawing.Color.Black
        Me._S_ClsCounterState_0.Text = "_S_ClsCounterState_0"
        Me._S_ClsCounterState_0.Name = "_S_ClsCounterState_0"
        Me._Label1_16.Text = "第3轴"
        Me._Label1_16.Size = New System.Drawing.Size(33, 17)
        Me._Label1_16.Location = New System.Drawing.Point(8, 128)
        Me._Label1_16.TabIndex = 27
        Me._Label1_16.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._Label1_16.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_16.Enabled = True
        Me._Label1_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_16.UseMnemonic = True
        Me._Label1_16.Visible = True
        Me._Label1_16.AutoSize = False
        Me._Label1_16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label1_16.Name = "_Label1_16"
        Me._Label1_15.Text = "第2轴"
        Me._Label1_15.Size = New System.Drawing.Size(33, 17)
        Me._Label1_15.Location = New System.Drawing.Point(8, 104)
        Me._Label1_15.TabIndex = 26
        Me._Label1_15.Visible = False
        Me._Label1_15.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._Label1_15.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_15.Enabled = True
        Me._Label1_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_15.UseMnemonic = True
        Me._Label1_15.AutoSize = False
        Me._Label1_15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label1_15.Name = "_Label1_15"
        Me._Label1_14.Text = "第1轴"
        Me._Label1_14.Size = New System.Drawing.Size(33, 17)
        Me._Label1_14.Location = New System.Drawing.Point(8, 80)
        Me._Label1_14.TabIndex = 25
        Me._Label1_14.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._Label1_14.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_14.Enabled = True
        Me._Label1_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_14.UseMnemonic = True
        Me._Label1_14.Visible = True
        Me._Label1_14.AutoSize = False
        Me._Label1_14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label1_14.Name = "_Label1_14"
        Me._Label1_7.Text = "清零 信号"
        Me._Label1_7.Size = New System.Drawing.Size(25, 25)
        Me._Label1_7.Location = New System.Drawing.Point(88, 16)
        Me._Label1_7.TabIndex = 24
        Me._Label1_7.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._Label1_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_7.Enabled = True
        Me._Label1_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_7.UseMnemonic = True
        Me._Label1_7.Visible = True
        Me._Label1_7.AutoSize = False
        Me._Label1_7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label1_7.Name = "_Label1_7"
        Me._Label1_5.Text = "清零 状态"
        Me._Label1_5.Size = New System.Drawing.Size(32, 41)
        Me._Label1_5.Location = New System.Drawing.Point(152, 16)
        Me._Label1_5.TabIndex = 23
        Me._Label1_5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._Label1_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_5.Enabled = True
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.UseMnemonic = True
        Me._Label1_5.Visible = True
        Me._Label1_5.AutoSize = False
        Me._Label1_5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_1.Text = "触发 信号"
        Me._Label1_1.Size = New System.Drawing.Size(25, 25)
        Me._Label1_1.Location = New System.Drawing.Point(56, 16)
        Me._Label1_1.TabIndex = 22
        Me._Label1_1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Enabled = True
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.UseMnemonic = True
        Me._Label1_1.Visible = True
        Me._Label1_1.AutoSize = False
        Me._Label1_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_13.Text = "第0轴"
        Me._Label1_13.Size = New System.Drawing.Size(33, 17)
        Me._Label1_13.Location = New System.Drawing.Point(8, 53)
        Me._Label1_13.TabIndex = 21
        Me._Label1_13.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._Label1_13.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_13.Enabled = True
        Me._Label1_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_13.UseMnemonic = True
        Me._Label1_13.Visible = True
        Me._Label1_13.AutoSize = False
        Me._Label1_13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label1_13.Name = "_Label1_13"
        Me._S_Trigger_0.BackColor = System.Drawing.Color.Red
        Me._S_Trigger_0.Size = New System.Drawing.Size(13, 11)
        Me._S_Trigger_0.Location = New System.Drawing.Point(56, 56)
        Me._S_Trigger_0.Visible = True
        Me._S_Trigger_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_Trigger_0.ForeColor = System.Drawing.Color.Black
        Me._S_Trigger_0.Text = "_S_Trigger_0"
        Me._S_Trigger_0.Name = "_S_Trigger_0"
        Me._Label1_17.Text = "触发 状态"
        Me._Label1_17.Size = New System.Drawing.Size(24, 25)
        Me._Label1_17.Location = New System.Drawing.Point(120, 16)
        Me._Label1_17.TabIndex = 20
        Me._Label1_17.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._Label1_17.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_17.Enabled = True
        Me._Label1_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_17.UseMnemonic = True
        Me._Label1_17.Visible = True
        Me._Label1_17.AutoSize = False
        Me._Label1_17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label1_17.Name = "_Label1_17"
        Me._S_TriggerState_0.BackColor = System.Drawing.Color.Red
        Me._S_TriggerState_0.Size = New System.Drawing.Size(13, 11)
        Me._S_TriggerState_0.Location = New System.Drawing.Point(126, 56)
        Me._S_TriggerState_0.Visible = True
        Me._S_TriggerState_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_TriggerState_0.ForeColor = System.Drawing.Color.Black
        Me._S_TriggerState_0.Text = "_S_TriggerState_0"
        Me._S_TriggerState_0.Name = "_S_TriggerState_0"
        Me._S_TriggerState_3.BackColor = System.Drawing.Color.Red
        Me._S_TriggerState_3.Size = New System.Drawing.Size(13, 11)
        Me._S_TriggerState_3.Location = New System.Drawing.Point(126, 128)
        Me._S_TriggerState_3.Visible = True
        Me._S_TriggerState_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_TriggerState_3.ForeColor = System.Drawing.Color.Black
        Me._S_TriggerState_3.Text = "_S_TriggerState_3"
        Me._S_TriggerState_3.Name = "_S_TriggerState_3"
        Me._S_TriggerState_2.BackColor = System.Drawing.Color.Red
        Me._S_TriggerState_2.Size = New System.Drawing.Size(13, 11)
        Me._S_TriggerState_2.Location = New System.Drawing.Point(126, 104)
        Me._S_TriggerState_2.Visible = False
        Me._S_TriggerState_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_TriggerState_2.ForeColor = System.Drawing.Color.Black
        Me._S_TriggerState_2.Text = "_S_TriggerState_2"
        Me._S_TriggerState_2.Name = "_S_TriggerState_2"
        Me._S_TriggerState_1.BackColor = System.Drawing.Color.Red
        Me._S_TriggerState_1.Size = New System.Drawing.Size(13, 11)
        Me._S_TriggerState_1.Location = New System.Drawing.Point(126, 80)
        Me._S_TriggerState_1.Visible = True
        Me._S_TriggerState_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_TriggerState_1.ForeColor = System.Drawing.Color.Black
        Me._S_TriggerState_1.Text = "_S_TriggerState_1"
        Me._S_TriggerState_1.Name = "_S_TriggerState_1"
        Me._S_Trigger_1.BackColor = System.Drawing.Color.Red
        Me._S_Trigger_1.Size = New System.Drawing.Size(13, 11)
        Me._S_Trigger_1.Location = New System.Drawing.Point(56, 80)
        Me._S_Trigger_1.Visible = True
        Me._S_Trigger_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_Trigger_1.ForeColor = System.Drawing.Color.Black
        Me._S_Trigger_1.Text = "_S_Trigger_1"
        Me._S_Trigger_1.Name = "_S_Trigger_1"
        Me._S_Trigger_2.BackColor = System.Drawing.Color.Red
        Me._S_Trigger_2.Size = New System.Drawing.Size(13, 11)
        Me._S_Trigger_2.Location = New System.Drawing.Point(56, 104)
        Me._S_Trigger_2.Visible = False
        Me._S_Trigger_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_Trigger_2.ForeColor = System.Drawing.Color.Black
        Me._S_Trigger_2.Text = "_S_Trigger_2"
        Me._S_Trigger_2.Name = "_S_Trigger_2"
        Me._S_Trigger_3.BackColor = System.Drawing.Color.Red
        Me._S_Trigger_3.Size = New System.Drawing.Size(13, 11)
        Me._S_Trigger_3.Location = New System.Drawing.Point(56, 128)
        Me._S_Trigger_3.Visible = True
        Me._S_Trigger_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_Trigger_3.ForeColor = System.Drawing.Color.Black
        Me._S_Trigger_3.Text = "_S_Trigger_3"
        Me._S_Trigger_3.Name = "_S_Trigger_3"
        Me._S_ClsCounterState_1.BackColor = System.Drawing.Color.Red
        Me._S_ClsCounterState_1.Size = New System.Drawing.Size(13, 11)
        Me._S_ClsCounterState_1.Location = New System.Drawing.Point(160, 80)
        Me._S_ClsCounterState_1.Visible = True
        Me._S_ClsCounterState_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_ClsCounterState_1.ForeColor = System.Drawing.Color.Black
        Me._S_ClsCounterState_1.Text = "_S_ClsCounterState_1"
        Me._S_ClsCounterState_1.Name = "_S_ClsCounterState_1"
        Me._S_ClsCounterState_2.BackColor = System.Drawing.Color.Red
        Me._S_ClsCounterState_2.Size = New System.Drawing.Size(13, 11)
        Me._S_ClsCounterState_2.Location = New System.Drawing.Point(162, 104)
        Me._S_ClsCounterState_2.Visible = False
        Me._S_ClsCounterState_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_ClsCounterState_2.ForeColor = System.Drawing.Color.Black
        Me._S_ClsCounterState_2.Text = "_S_ClsCounterState_2"
        Me._S_ClsCounterState_2.Name = "_S_ClsCounterState_2"
        Me._S_ClsCounterState_3.BackColor = System.Drawing.Color.Red
        Me._S_ClsCounterState_3.Size = New System.Drawing.Size(13, 11)
        Me._S_ClsCounterState_3.Location = New System.Drawing.Point(162, 128)
        Me._S_ClsCounterState_3.Visible = True
        Me._S_ClsCounterState_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_ClsCounterState_3.ForeColor = System.Drawing.Color.Black
        Me._S_ClsCounterState_3.Text = "_S_ClsCounterState_3"
        Me._S_ClsCounterState_3.Name = "_S_ClsCounterState_3"
        Me._S_ClsCounter_1.BackColor = System.Drawing.Color.Red
        Me._S_ClsCounter_1.Size = New System.Drawing.Size(13, 11)
        Me._S_ClsCounter_1.Location = New System.Drawing.Point(91, 80)
        Me._S_ClsCounter_1.Visible = True
        Me._S_ClsCounter_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_ClsCounter_1.ForeColor = System.Drawing.Color.Black
        Me._S_ClsCounter_1.Text = "_S_ClsCounter_1"
        Me._S_ClsCounter_1.Name = "_S_ClsCounter_1"
        Me._S_ClsCounter_2.BackColor = System.Drawing.Color.Red
        Me._S_ClsCounter_2.Size = New System.Drawing.Size(13, 11)
        Me._S_ClsCounter_2.Location = New System.Drawing.Point(91, 104)
        Me._S_ClsCounter_2.Visible = False
        Me._S_ClsCounter_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_ClsCounter_2.ForeColor = System.Drawing.Color.Black
        Me._S_ClsCounter_2.Text = "_S_ClsCounter_2"
        Me._S_ClsCounter_2.Name = "_S_ClsCounter_2"
        Me._S_ClsCounter_3.BackColor = System.Drawing.Color.Red
        Me._S_ClsCounter_3.Size = New System.Drawing.Size(13, 11)
        Me._S_ClsCounter_3.Location = New System.Drawing.Point(91, 128)
        Me._S_ClsCounter_3.Visible = True
        Me._S_ClsCounter_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_ClsCounter_3.ForeColor = System.Drawing.Color.Black
        Me._S_ClsCounter_3.Text = "_S_ClsCounter_3"
        Me._S_ClsCounter_3.Name = "_S_ClsCounter_3"
        Me.TextLatchResult.AutoSize = False
        Me.TextLatchResult.Size = New System.Drawing.Size(329, 361)
        Me.TextLatchResult.Location = New System.Drawing.Point(16, 32)
        Me.TextLatchResult.MultiLine = True
        Me.TextLatchResult.TabIndex = 18
        Me.TextLatchResult.AcceptsReturn = True
        Me.TextLatchResult.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TextLatchResult.BackColor = System.Drawing.SystemColors.Window
        Me.TextLatchResult.CausesValidation = True
        Me.TextLatchResult.Enabled = True
        Me.TextLatchResult.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextLatchResult.HideSelection = True
        Me.TextLatchResult.ReadOnly = False
        Me.TextLatchResult.MaxLength = 0
        Me.TextLatchResult.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextLatchResult.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextLatchResult.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.TextLatchResult.TabStop = True
        Me.TextLatchResult.Visible = True
        Me.TextLatchResult.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TextLatchResult.Name = "TextLatchResult"
        Me.commandResetTriggerFlag.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.commandResetTriggerFlag.Text = "触发状态复位"
        Me.commandResetTriggerFlag.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.commandResetTriggerFlag.Size = New System.Drawing.Size(113, 41)
        Me.commandResetTriggerFlag.Location = New System.Drawing.Point(424, 160)
        Me.commandResetTriggerFlag.TabIndex = 11
        Me.commandResetTriggerFlag.BackColor = System.Drawing.SystemColors.Control
        Me.commandResetTriggerFlag.CausesValidation = True
        Me.commandResetTriggerFlag.Enabled = True
        Me.commandResetTriggerFlag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.commandResetTriggerFlag.Cursor = System.Windows.Forms.Cursors.Default
        Me.commandResetTriggerFlag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.commandResetTriggerFlag.TabStop = True
        Me.commandResetTriggerFlag.Name = "commandResetTriggerFlag"
        Me.commandResetClsCounter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.commandResetClsCounter.Text = "清零状态复位"
        Me.commandResetClsCounter.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.commandResetClsCounter.Size = New System.Drawing.Size(113, 41)
        Me.commandResetClsCounter.Location = New System.Drawing.Point(424, 224)
        Me.commandResetClsCounter.TabIndex = 10
        Me.commandResetClsCounter.BackColor = System.Drawing.SystemColors.Control
        Me.commandResetClsCounter.CausesValidation = True
        Me.commandResetClsCounter.Enabled = True
        Me.commandResetClsCounter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.commandResetClsCounter.Cursor = System.Windows.Forms.Cursors.Default
        Me.commandResetClsCounter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.commandResetClsCounter.TabStop = True
        Me.commandResetClsCounter.Name = "commandResetClsCounter"
        Me.commandClearCounter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.commandClearCounter.Text = "计数器清零"
        Me.commandClearCounter.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.commandClearCounter.Size = New System.Drawing.Size(113, 41)
        Me.commandClearCounter.Location = New System.Drawing.Point(424, 352)
        Me.commandClearCounter.TabIndex = 5
        Me.commandClearCounter.BackColor = System.Drawing.SystemColors.Control
        Me.commandClearCounter.CausesValidation = True
        Me.commandClearCounter.Enabled = True
        Me.commandClearCounter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.commandClearCounter.Cursor = System.Windows.Forms.Cursors.Default
        Me.commandClearCounter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.commandClearCounter.TabStop = True
        Me.commandClearCounter.Name = "commandClearCounter"
        Me.Timer1.Interval = 30
        Me.Timer1.Enabled = True
        Me.Frame9.ForeColor = System.Drawing.Color.Red
        Me.Frame9.Size = New System.Drawing.Size(329, 81)
        Me.Frame9.Location = New System.Drawing.Point(16, 448)
        Me.Frame9.TabIndex = 0
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Enabled = True
        Me.Frame9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame9.Visible = True
        Me.Frame9.Name = "Frame9"
        Me._T_LatchAxis_3.AutoSize = False
        Me._T_LatchAxis_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._T_LatchAxis_3.Enabled = False
        Me._T_LatchAxis_3.Size = New System.Drawing.Size(97, 18)
        Me._T_LatchAxis_3.Location = New System.Drawing.Point(376, 56)
        Me._T_LatchAxis_3.TabIndex = 17
        Me._T_LatchAxis_3.Text = "0"
        Me._T_LatchAxis_3.Visible = False
        Me._T_LatchAxis_3.AcceptsReturn = True
        Me._T_LatchAxis_3.BackColor = System.Drawing.SystemColors.Window
        Me._T_LatchAxis_3.CausesValidation = True
        Me._T_LatchAxis_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._T_LatchAxis_3.HideSelection = True
        Me._T_LatchAxis_3.ReadOnly = False
        Me._T_LatchAxis_3.MaxLength = 0
        Me._T_LatchAxis_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_LatchAxis_3.MultiLine = False
        Me._T_LatchAxis_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_LatchAxis_3.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me._T_LatchAxis_3.TabStop = True
        Me._T_LatchAxis_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._T_LatchAxis_3.Name = "_T_LatchAxis_3"
        Me._T_LatchAxis_2.AutoSize = False
        Me._T_LatchAxis_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._T_LatchAxis_2.Enabled = False
        Me._T_LatchAxis_2.Size = New System.Drawing.Size(97, 18)
        Me._T_LatchAxis_2.Location = New System.Drawing.Point(336, 56)
        Me._T_LatchAxis_2.TabIndex = 16
        Me._T_LatchAxis_2.Text = "0"
        Me._T_LatchAxis_2.Visible = False
        Me._T_LatchAxis_2.AcceptsReturn = True
        Me._T_LatchAxis_2.BackColor = System.Drawing.SystemColors.Window
        Me._T_LatchAxis_2.CausesValidation = True
        Me._T_LatchAxis_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._T_LatchAxis_2.HideSelection = True
        Me._T_LatchAxis_2.ReadOnly = False
        Me._T_LatchAxis_2.MaxLength = 0
        Me._T_LatchAxis_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_LatchAxis_2.MultiLine = False
        Me._T_LatchAxis_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_LatchAxis_2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me._T_LatchAxis_2.TabStop = True
        Me._T_LatchAxis_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._T_LatchAxis_2.Name = "_T_LatchAxis_2"
        Me._T_LatchAxis_1.AutoSize = False
        Me._T_LatchAxis_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._T_LatchAxis_1.Enabled = False
        Me._T_LatchAxis_1.Size = New System.Drawing.Size(113, 18)
        Me._T_LatchAxis_1.Location = New System.Drawing.Point(200, 56)
        Me._T_LatchAxis_1.TabIndex = 15
        Me._T_LatchAxis_1.Text = "0"
        Me._T_LatchAxis_1.AcceptsReturn = True
        Me._T_LatchAxis_1.BackColor = System.Drawing.SystemColors.Window
        Me._T_LatchAxis_1.CausesValidation = True
        Me._T_LatchAxis_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._T_LatchAxis_1.HideSelection = True
        Me._T_LatchAxis_1.ReadOnly = False
        Me._T_LatchAxis_1.MaxLength = 0
        Me._T_LatchAxis_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_LatchAxis_1.MultiLine = False
        Me._T_LatchAxis_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_LatchAxis_1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me._T_LatchAxis_1.TabStop = True
        Me._T_LatchAxis_1.Visible = True
        Me._T_LatchAxis_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._T_LatchAxis_1.Name = "_T_LatchAxis_1"
        Me._T_PosAxis_3.AutoSize = False
        Me._T_PosAxis_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._T_PosAxis_3.Enabled = False
        Me._T_PosAxis_3.Size = New System.Drawing.Size(97, 18)
        Me._T_PosAxis_3.Location = New System.Drawing.Point(376, 32)
        Me._T_PosAxis_3.TabIndex = 14
        Me._T_PosAxis_3.Text = "0"
        Me._T_PosAxis_3.Visible = False
        Me._T_PosAxis_3.AcceptsReturn = True
        Me._T_PosAxis_3.BackColor = System.Drawing.SystemColors.Window
        Me._T_PosAxis_3.CausesValidation = True
        Me._T_PosAxis_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._T_PosAxis_3.HideSelection = True
        Me._T_PosAxis_3.ReadOnly = False
        Me._T_PosAxis_3.MaxLength = 0
        Me._T_PosAxis_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_PosAxis_3.MultiLine = False
        Me._T_PosAxis_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_PosAxis_3.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me._T_PosAxis_3.TabStop = True
        Me._T_PosAxis_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._T_PosAxis_3.Name = "_T_PosAxis_3"
        Me._T_PosAxis_2.AutoSize = False
        Me._T_PosAxis_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._T_PosAxis_2.Enabled = False
        Me._T_PosAxis_2.Size = New System.Drawing.Size(97, 18)
        Me._T_PosAxis_2.Location = New System.Drawing.Point(336, 32)
        Me._T_PosAxis_2.TabIndex = 13
        Me._T_PosAxis_2.Text = "0"
        Me._T_PosAxis_2.Visible = False
        Me._T_PosAxis_2.AcceptsReturn = True
        Me._T_PosAxis_2.BackColor = System.Drawing.SystemColors.Window
        Me._T_PosAxis_2.CausesValidation = True
        Me._T_PosAxis_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._T_PosAxis_2.HideSelection = True
        Me._T_PosAxis_2.ReadOnly = False
        Me._T_PosAxis_2.MaxLength = 0
        Me._T_PosAxis_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_PosAxis_2.MultiLine = False
        Me._T_PosAxis_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_PosAxis_2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me._T_PosAxis_2.TabStop = True
        Me._T_PosAxis_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._T_PosAxis_2.Name = "_T_PosAxis_2"
        Me._T_PosAxis_1.AutoSize = False
        Me._T_PosAxis_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._T_PosAxis_1.Enabled = False
        Me._T_PosAxis_1.Size = New System.Drawing.Size(113, 18)
        Me._T_PosAxis_1.Location = New System.Drawing.Point(200, 32)
        Me._T_PosAxis_1.TabIndex = 12
        Me._T_PosAxis_1.Text = "0"
        Me._T_PosAxis_1.AcceptsReturn = True
        Me._T_PosAxis_1.BackColor = System.Drawing.SystemColors.Window
        Me._T_PosAxis_1.CausesValidation = True
        Me._T_PosAxis_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._T_PosAxis_1.HideSelection = True
        Me._T_PosAxis_1.ReadOnly = False
        Me._T_PosAxis_1.MaxLength = 0
        Me._T_PosAxis_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_PosAxis_1.MultiLine = False
        Me._T_PosAxis_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_PosAxis_1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me._T_PosAxis_1.TabStop = True
        Me._T_PosAxis_1.Visible = True
        Me._T_PosAxis_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._T_PosAxis_1.Name = "_T_PosAxis_1"
        Me._T_LatchAxis_0.AutoSize = False
        Me._T_LatchAxis_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._T_LatchAxis_0.Enabled = False
        Me._T_LatchAxis_0.Size = New System.Drawing.Size(113, 18)
        Me._T_LatchAxis_0.Location = New System.Drawing.Point(64, 56)
        Me._T_LatchAxis_0.TabIndex = 9
        Me._T_LatchAxis_0.Text = "0"
        Me._T_LatchAxis_0.AcceptsReturn = True
        Me._T_LatchAxis_0.BackColor = System.Drawing.SystemColors.Window
        Me._T_LatchAxis_0.CausesValidation = True
        Me._T_LatchAxis_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._T_LatchAxis_0.HideSelection = True
        Me._T_LatchAxis_0.ReadOnly = False
        Me._T_LatchAxis_0.MaxLength = 0
        Me._T_LatchAxis_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_LatchAxis_0.MultiLine = False
        Me._T_LatchAxis_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_LatchAxis_0.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me._T_LatchAxis_0.TabStop = True
        Me._T_LatchAxis_0.Visible = True
        Me._T_LatchAxis_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._T_LatchAxis_0.Name = "_T_LatchAxis_0"
        Me._T_PosAxis_0.AutoSize = False
        Me._T_PosAxis_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._T_PosAxis_0.Enabled = False
        Me._T_PosAxis_0.Size = New System.Drawing.Size(113, 18)
        Me._T_PosAxis_0.Location = New System.Drawing.Point(64, 32)
        Me._T_PosAxis_0.TabIndex = 8
        Me._T_PosAxis_0.Text = "0"
        Me._T_PosAxis_0.AcceptsReturn = True
        Me._T_PosAxis_0.BackColor = System.Drawing.SystemColors.Window
        Me._T_PosAxis_0.CausesValidation = True
        Me._T_PosAxis_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._T_PosAxis_0.HideSelection = True
        Me._T_PosAxis_0.ReadOnly = False
        Me._T_PosAxis_0.MaxLength = 0
        Me._T_PosAxis_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._T_PosAxis_0.MultiLine = False
        Me._T_PosAxis_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._T_PosAxis_0.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me._T_PosAxis_0.TabStop = True
        Me._T_PosAxis_0.Visible = True
        Me._T_PosAxis_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._T_PosAxis_0.Name = "_T_PosAxis_0"
        Me.Label4.Text = "锁存器"
        Me.Label4.Size = New System.Drawing.Size(49, 17)
        Me.Label4.Location = New System.Drawing.Point(8, 56)
        Me.Label4.TabIndex = 7
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Enabled = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.UseMnemonic = True
        Me.Label4.Visible = True
        Me.Label4.AutoSize = False
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label4.Name = "Label4"
        Me.Label3.Text = "计数器"
        Me.Label3.Size = New System.Drawing.Size(49, 17)
        Me.Label3.Location = New System.Drawing.Point(8, 32)
        Me.Label3.TabIndex = 6
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Enabled = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.UseMnemonic = True
        Me.Label3.Visible = True
        Me.Label3.AutoSize = False
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label3.Name = "Label3"
        Me._Label1_21.Text = "第3轴"
        Me._Label1_21.Size = New System.Drawing.Size(33, 17)
        Me._Label1_21.Location = New System.Drawing.Point(408, 16)
        Me._Label1_21.TabIndex = 4
        Me._Label1_21.Visible = False
        Me._Label1_21.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._Label1_21.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_21.Enabled = True
        Me._Label1_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_21.UseMnemonic = True
        Me._Label1_21.AutoSize = False
        Me._Label1_21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label1_21.Name = "_Label1_21"
        Me._Label1_20.Text = "第2轴"
        Me._Label1_20.Size = New System.Drawing.Size(33, 17)
        Me._Label1_20.Location = New System.Drawing.Point(368, 16)
        Me._Label1_20.TabIndex = 3
        Me._Label1_20.Visible = False
        Me._Label1_20.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._Label1_20.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_20.Enabled = True
        Me._Label1_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_20.UseMnemonic = True
        Me._Label1_20.AutoSize = False
        Me._Label1_20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label1_20.Name = "_Label1_20"
        Me._Label1_19.Text = "第1轴"
        Me._Label1_19.Size = New System.Drawing.Size(33, 17)
        Me._Label1_19.Location = New System.Drawing.Point(240, 16)
        Me._Label1_19.TabIndex = 2
        Me._Label1_19.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._Label1_19.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_19.Enabled = True
        Me._Label1_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_19.UseMnemonic = True
        Me._Label1_19.Visible = True
        Me._Label1_19.AutoSize = False
        Me._Label1_19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label1_19.Name = "_Label1_19"
        Me._Label1_18.Text = "第0轴"
        Me._Label1_18.Size = New System.Drawing.Size(33, 17)
        Me._Label1_18.Location = New System.Drawing.Point(96, 16)
        Me._Label1_18.TabIndex = 1
        Me._Label1_18.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._Label1_18.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_18.Enabled = True
        Me._Label1_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_18.UseMnemonic = True
        Me._Label1_18.Visible = True
        Me._Label1_18.AutoSize = False
        Me._Label1_18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label1_18.Name = "_Label1_18"
        Me.LabelRenv3.Text = "SEL"
        Me.LabelRenv3.Size = New System.Drawing.Size(20, 13)
        Me.LabelRenv3.Location = New System.Drawing.Point(360, 336)
        Me.LabelRenv3.TabIndex = 55
        Me.LabelRenv3.Visible = False
        Me.LabelRenv3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelRenv3.BackColor = System.Drawing.SystemColors.Control
        Me.LabelRenv3.Enabled = True
        Me.LabelRenv3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelRenv3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelRenv3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelRenv3.UseMnemonic = True
        Me.LabelRenv3.AutoSize = True
        Me.LabelRenv3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LabelRenv3.Name = "LabelRenv3"
        Me.LabelGout.Text = "Label6"
        Me.LabelGout.Size = New System.Drawing.Size(57, 25)
        Me.LabelGout.Location = New System.Drawing.Point(552, 208)
        Me.LabelGout.TabIndex = 44
        Me.LabelGout.Visible = False
        Me.LabelGout.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelGout.BackColor = System.Drawing.SystemColors.Control
        Me.LabelGout.Enabled = True
        Me.LabelGout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelGout.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelGout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelGout.UseMnemonic = True
        Me.LabelGout.AutoSize = False
        Me.LabelGout.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LabelGout.Name = "LabelGout"
        Me.LabelGin.Text = "Label6"
        Me.LabelGin.Size = New System.Drawing.Size(56, 13)
        Me.LabelGin.Location = New System.Drawing.Point(544, 288)
        Me.LabelGin.TabIndex = 43
        Me.LabelGin.Visible = False
        Me.LabelGin.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelGin.BackColor = System.Drawing.SystemColors.Control
        Me.LabelGin.Enabled = True
        Me.LabelGin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelGin.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelGin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelGin.UseMnemonic = True
        Me.LabelGin.AutoSize = True
        Me.LabelGin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LabelGin.Name = "LabelGin"
        Me.Label10.Text = "Gin"
        Me.Label10.Size = New System.Drawing.Size(16, 13)
        Me.Label10.Location = New System.Drawing.Point(544, 272)
        Me.Label10.TabIndex = 42
        Me.Label10.Visible = False
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Enabled = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.UseMnemonic = True
        Me.Label10.AutoSize = True
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label10.Name = "Label10"
        Me.Label7.Text = "Gout"
        Me.Label7.Size = New System.Drawing.Size(57, 25)
        Me.Label7.Location = New System.Drawing.Point(552, 184)
        Me.Label7.TabIndex = 41
        Me.Label7.Visible = False
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Enabled = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.UseMnemonic = True
        Me.Label7.AutoSize = False
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label7.Name = "Label7"
        Me.LabelELL.Text = "Label6"
        Me.LabelELL.Size = New System.Drawing.Size(57, 17)
        Me.LabelELL.Location = New System.Drawing.Point(544, 424)
        Me.LabelELL.TabIndex = 40
        Me.LabelELL.Visible = False
        Me.LabelELL.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelELL.BackColor = System.Drawing.SystemColors.Control
        Me.LabelELL.Enabled = True
        Me.LabelELL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelELL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelELL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelELL.UseMnemonic = True
        Me.LabelELL.AutoSize = False
        Me.LabelELL.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LabelELL.Name = "LabelELL"
        Me.Label6.Text = "ELL_REG"
        Me.Label6.Size = New System.Drawing.Size(57, 17)
        Me.Label6.Location = New System.Drawing.Point(544, 392)
        Me.Label6.TabIndex = 39
        Me.Label6.Visible = False
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Enabled = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.UseMnemonic = True
        Me.Label6.AutoSize = False
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label6.Name = "Label6"
        Me.Label9.Text = "CMR"
        Me.Label9.Size = New System.Drawing.Size(24, 13)
        Me.Label9.Location = New System.Drawing.Point(360, 192)
        Me.Label9.TabIndex = 37
        Me.Label9.Visible = False
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Enabled = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.UseMnemonic = True
        Me.Label9.AutoSize = True
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label9.Name = "Label9"
        Me.Label8.Text = "SEL"
        Me.Label8.Size = New System.Drawing.Size(20, 13)
        Me.Label8.Location = New System.Drawing.Point(360, 256)
        Me.Label8.TabIndex = 36
        Me.Label8.Visible = False
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Enabled = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.UseMnemonic = True
        Me.Label8.AutoSize = True
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label8.Name = "Label8"
        Me.LabelSEL.Text = "Label6"
        Me.LabelSEL.Size = New System.Drawing.Size(32, 13)
        Me.LabelSEL.Location = New System.Drawing.Point(360, 272)
        Me.LabelSEL.TabIndex = 35
        Me.LabelSEL.Visible = False
        Me.LabelSEL.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelSEL.BackColor = System.Drawing.SystemColors.Control
        Me.LabelSEL.Enabled = True
        Me.LabelSEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelSEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelSEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelSEL.UseMnemonic = True
        Me.LabelSEL.AutoSize = True
        Me.LabelSEL.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LabelSEL.Name = "LabelSEL"
        Me.LabelCMR.Text = "Label6"
        Me.LabelCMR.Size = New System.Drawing.Size(32, 13)
        Me.LabelCMR.Location = New System.Drawing.Point(360, 208)
        Me.LabelCMR.TabIndex = 34
        Me.LabelCMR.Visible = False
        Me.LabelCMR.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelCMR.BackColor = System.Drawing.SystemColors.Control
        Me.LabelCMR.Enabled = True
        Me.LabelCMR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCMR.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCMR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCMR.UseMnemonic = True
        Me.LabelCMR.AutoSize = True
        Me.LabelCMR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LabelCMR.Name = "LabelCMR"
        Me.Label5.Text = "Renv3"
        Me.Label5.Size = New System.Drawing.Size(32, 13)
        Me.Label5.Location = New System.Drawing.Point(360, 320)
        Me.Label5.TabIndex = 31
        Me.Label5.Visible = False
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Enabled = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.UseMnemonic = True
        Me.Label5.AutoSize = True
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label5.Name = "Label5"
        Me.Label2.Text = "计数精度"
        Me.Label2.Size = New System.Drawing.Size(57, 25)
        Me.Label2.Location = New System.Drawing.Point(200, 416)
        Me.Label2.TabIndex = 29
        Me.Label2.Visible = False
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Enabled = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.UseMnemonic = True
        Me.Label2.AutoSize = False
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label2.Name = "Label2"
        Me.Controls.Add(Frame11)
        Me.Controls.Add(CommandEZmdoe)
        Me.Controls.Add(TextLTCmode)
        Me.Controls.Add(TextEZmode)
        Me.Controls.Add(TextRenv3)
        Me.Controls.Add(TextELL)
        Me.Controls.Add(CommandCLS)
        Me.Controls.Add(CommandLeclogic)
        Me.Controls.Add(CommandCh)
        Me.Controls.Add(TextGin)
        Me.Controls.Add(TextGout)
        Me.Controls.Add(CommandPLDsetReg)
        Me.Controls.Add(TextCMR)
        Me.Controls.Add(TextSEL)
        Me.Controls.Add(Text2)
        Me.Controls.Add(CommandConfigureCounter)
        Me.Controls.Add(Frame1)
        Me.Controls.Add(TextLatchResult)
        Me.Controls.Add(commandResetTriggerFlag)
        Me.Controls.Add(commandResetClsCounter)
        Me.Controls.Add(commandClearCounter)
        Me.Controls.Add(Frame9)
        Me.Controls.Add(LabelRenv3)
        Me.Controls.Add(LabelGout)
        Me.Controls.Add(LabelGin)
        Me.Controls.Add(Label10)
        Me.Controls.Add(Label7)
        Me.Controls.Add(LabelELL)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Label9)
        Me.Controls.Add(Label8)
        Me.Controls.Add(LabelSEL)
        Me.Controls.Add(LabelCMR)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Label2)
        Me.Frame11.Controls.Add(_OptionAutoLatch_1)
        Me.Frame11.Controls.Add(_OptionAutoLatch_0)
        Me.Frame1.Controls.Add(_S_ClsCounter_0)
        Me.Frame1.Controls.Add(_S_ClsCounterState_0)
        Me.Frame1.Controls.Add(_Label1_16)
        Me.Frame1.Controls.Add(_Label1_15)
        Me.Frame1.Controls.Add(_Label1_14)
        Me.Frame1.Controls.Add(_Label1_7)
        Me.Frame1.Controls.Add(_Label1_5)
        Me.Frame1.Controls.Add(_Label1_1)
        Me.Frame1.Controls.Add(_Label1_13)
        Me.Frame1.Controls.Add(_S_Trigger_0)
        Me.Frame1.Controls.Add(_Label1_17)
        Me.Frame1.Controls.Add(_S_TriggerState_0)
        Me.Frame1.Controls.Add(_S_TriggerState_3)
        Me.Frame1.Controls.Add(_S_TriggerState_2)
        Me.Frame1.Controls.Add(_S_TriggerState_1)
        Me.Frame1.Controls.Add(_S_Trigger_1)
        Me.Frame1.Controls.Add(_S_Trigger_2)
        Me.Frame1.Controls.Add(_S_Trigger_3)
        Me.Frame1.Controls.Add(_S_ClsCounterState_1)
        Me.Frame1.Controls.Add(_S_ClsCounterState_2)
        Me.Frame1.Controls.Add(_S_ClsCounterState_3)
        Me.Frame1.Controls.Add(_S_ClsCounter_1)
        Me.Frame1.Controls.Add(_S_ClsCounter_2)
        Me.Frame1.Controls.Add(_S_ClsCounter_3)
        Me.Frame9.Controls.Add(_T_LatchAxis_3)
        Me.Frame9.Controls.Add(_T_LatchAxis_2)
        Me.Frame9.Controls.Add(_T_LatchAxis_1)
        Me.Frame9.Controls.Add(_T_PosAxis_3)
        Me.Frame9.Controls.Add(_T_PosAxis_2)
        Me.Frame9.Controls.Add(_T_PosAxis_1)
        Me.Frame9.Controls.Add(_T_LatchAxis_0)
        Me.Frame9.Controls.Add(_T_PosAxis_0)
        Me.Frame9.Controls.Add(Label4)
        Me.Frame9.Controls.Add(Label3)
        Me.Frame9.Controls.Add(_Label1_21)
        Me.Frame9.Controls.Add(_Label1_20)
        Me.Frame9.Controls.Add(_Label1_19)
        Me.Frame9.Controls.Add(_Label1_18)
        Me.Label1.SetIndex(_Label1_16, CType(16, Short))
        Me.Label1.SetIndex(_Label1_15, CType(15, Short))
        Me.Label1.SetIndex(_Label1_14, CType(14, Short))
        Me.Label1.SetIndex(_Label1_7, CType(7, Short))
        Me.Label1.SetIndex(_Label1_5, CType(5, Short))
        Me.Label1.SetIndex(_Label1_1, CType(1, Short))
        Me.Label1.SetIndex(_Label1_13, CType(13, Short))
        Me.Label1.SetIndex(_Label1_17, CType(17, Short))
        Me.Label1.SetIndex(_Label1_21, CType(21, Short))
        Me.Label1.SetIndex(_Label1_20, CType(20, Short))
        Me.Label1.SetIndex(_Label1_19, CType(19, Short))
        Me.Label1.SetIndex(_Label1_18, CType(18, Short))
        Me.OptionAutoLatch.SetIndex(_OptionAutoLatch_1, CType(1, Short))
        Me.OptionAutoLatch.SetIndex(_OptionAutoLatch_0, CType(0, Short))
        Me.S_ClsCounter.SetIndex(_S_ClsCounter_0, CType(0, Short))
        Me.S_ClsCounter.SetIndex(_S_ClsCounter_1, CType(1, Short))
        Me.S_ClsCounter.SetIndex(_S_ClsCounter_2, CType(2, Short))
        Me.S_ClsCounter.SetIndex(_S_ClsCounter_3, CType(3, Short))
        Me.S_ClsCounterState.SetIndex(_S_ClsCounterState_0, CType(0, Short))
        Me.S_ClsCounterState.SetIndex(_S_ClsCounterState_1, CType(1, Short))
        Me.S_ClsCounterState.SetIndex(_S_ClsCounterState_2, CType(2, Short))
        Me.S_ClsCounterState.SetIndex(_S_ClsCounterState_3, CType(3, Short))
        Me.S_Trigger.SetIndex(_S_Trigger_0, CType(0, Short))
        Me.S_Trigger.SetIndex(_S_Trigger_1, CType(1, Short))
        Me.S_Trigger.SetIndex(_S_Trigger_2, CType(2, Short))
        Me.S_Trigger.SetIndex(_S_Trigger_3, CType(3, Short))
        Me.S_TriggerState.SetIndex(_S_TriggerState_0, CType(0, Short))
        Me.S_TriggerState.SetIndex(_S_TriggerState_3, CType(3, Short))
        Me.S_TriggerState.SetIndex(_S_TriggerState_2, CType(2, Short))
        Me.S_TriggerState.SetIndex(_S_TriggerState_1, CType(1, Short))
        Me.T_LatchAxis.SetIndex(_T_LatchAxis_3, CType(3, Short))
        Me.T_LatchAxis.SetIndex(_T_LatchAxis_2, CType(2, Short))
        Me.T_LatchAxis.SetIndex(_T_LatchAxis_1, CType(1, Short))
        Me.T_LatchAxis.SetIndex(_T_LatchAxis_0, CType(0, Short))
        Me.T_PosAxis.SetIndex(_T_PosAxis_3, CType(3, Short))
        Me.T_PosAxis.SetIndex(_T_PosAxis_2, CType(2, Short))
        Me.T_PosAxis.SetIndex(_T_PosAxis_1, CType(1, Short))
        Me.T_PosAxis.SetIndex(_T_PosAxis_0, CType(0, Short))
        CType(Me.T_PosAxis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.T_LatchAxis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S_TriggerState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S_Trigger, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S_ClsCounterState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S_ClsCounter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptionAutoLatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame11.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame9.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
