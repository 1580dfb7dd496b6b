Option Strict Off
Option Explicit On
Partial Friend Class ParaForm
	Inherits System.Windows.Forms.Form
#Region "Windows 窗体设计器生成的代码 "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ParaForm))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Frame13 = New System.Windows.Forms.GroupBox
		Me._ChB_SaveHParaAxis_3 = New System.Windows.Forms.CheckBox
		Me._ChB_SaveHParaAxis_2 = New System.Windows.Forms.CheckBox
		Me._ChB_SaveHParaAxis_1 = New System.Windows.Forms.CheckBox
		Me._ChB_SaveHParaAxis_0 = New System.Windows.Forms.CheckBox
		Me.CB_SaveHardPara = New System.Windows.Forms.Button
		Me.Frame12 = New System.Windows.Forms.GroupBox
		Me._OB_LoadHParaAxis_3 = New System.Windows.Forms.RadioButton
		Me._OB_LoadHParaAxis_2 = New System.Windows.Forms.RadioButton
		Me._OB_LoadHParaAxis_1 = New System.Windows.Forms.RadioButton
		Me._OB_LoadHParaAxis_0 = New System.Windows.Forms.RadioButton
		Me.CB_LoadHardPara = New System.Windows.Forms.Button
		Me.SSTab1 = New System.Windows.Forms.TabControl
		Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me.Frame23 = New System.Windows.Forms.GroupBox
		Me.Frame5 = New System.Windows.Forms.GroupBox
		Me._OB_PulseMode_7 = New System.Windows.Forms.RadioButton
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.OB_PlslogicLow = New System.Windows.Forms.RadioButton
		Me.OB_PlslogicHigh = New System.Windows.Forms.RadioButton
		Me._OB_PulseMode_6 = New System.Windows.Forms.RadioButton
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.OB_PlsmodePlsDir = New System.Windows.Forms.RadioButton
		Me.OB_PlsmodeCWCCW = New System.Windows.Forms.RadioButton
		Me._OB_PulseMode_0 = New System.Windows.Forms.RadioButton
		Me._OB_PulseMode_1 = New System.Windows.Forms.RadioButton
		Me._OB_PulseMode_2 = New System.Windows.Forms.RadioButton
		Me._OB_PulseMode_3 = New System.Windows.Forms.RadioButton
		Me._OB_PulseMode_4 = New System.Windows.Forms.RadioButton
		Me._OB_PulseMode_5 = New System.Windows.Forms.RadioButton
		Me.Picture2 = New System.Windows.Forms.PictureBox
		Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.Line2 = New System.Windows.Forms.Label
		Me.Line3 = New System.Windows.Forms.Label
		Me._Shape1_4 = New System.Windows.Forms.Label
		Me._Shape1_5 = New System.Windows.Forms.Label
		Me._Shape1_6 = New System.Windows.Forms.Label
		Me._Shape1_1 = New System.Windows.Forms.Label
		Me._Shape1_0 = New System.Windows.Forms.Label
		Me._Shape1_3 = New System.Windows.Forms.Label
		Me._Shape1_2 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Picture1 = New System.Windows.Forms.PictureBox
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me._Frame9_1 = New System.Windows.Forms.GroupBox
		Me.OptionSMCHomeLowV = New System.Windows.Forms.RadioButton
		Me.OptionSMCHomeHighV = New System.Windows.Forms.RadioButton
		Me.Frame8 = New System.Windows.Forms.GroupBox
		Me.OB_HomeLogicLow = New System.Windows.Forms.RadioButton
		Me.OB_HomeLogicHigh = New System.Windows.Forms.RadioButton
		Me.Frame42 = New System.Windows.Forms.GroupBox
		Me.OptionSMChomeOnly = New System.Windows.Forms.RadioButton
		Me.OptionSMChomeEZ = New System.Windows.Forms.RadioButton
		Me.TextSMCEzNum = New System.Windows.Forms.TextBox
		Me._Label11_1 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
		Me.Label12 = New System.Windows.Forms.Label
		Me.Frame15 = New System.Windows.Forms.GroupBox
		Me.Frame24 = New System.Windows.Forms.GroupBox
		Me.OB_ALMDisable = New System.Windows.Forms.RadioButton
		Me.OB_ALMEnable = New System.Windows.Forms.RadioButton
		Me.Frame14 = New System.Windows.Forms.GroupBox
		Me.OB_IptmodeCWCCW = New System.Windows.Forms.RadioButton
		Me.OB_IptmodeAB4 = New System.Windows.Forms.RadioButton
		Me.OB_IptmodeAB2 = New System.Windows.Forms.RadioButton
		Me.OB_IptmodeAB1 = New System.Windows.Forms.RadioButton
		Me.Frame6 = New System.Windows.Forms.GroupBox
		Me._Frame9_0 = New System.Windows.Forms.GroupBox
		Me.OB_EZEnable = New System.Windows.Forms.RadioButton
		Me.OB_EZDisable = New System.Windows.Forms.RadioButton
		Me.Frame10 = New System.Windows.Forms.GroupBox
		Me.OB_EZLogicLow = New System.Windows.Forms.RadioButton
		Me.OB_EZLogicHigh = New System.Windows.Forms.RadioButton
		Me._Frame9_2 = New System.Windows.Forms.GroupBox
		Me.Frame11 = New System.Windows.Forms.GroupBox
		Me._OptionLatchALL_1 = New System.Windows.Forms.RadioButton
		Me._OptionLatchALL_0 = New System.Windows.Forms.RadioButton
		Me.Frame7 = New System.Windows.Forms.GroupBox
		Me.OB_LTCLogicHigh = New System.Windows.Forms.RadioButton
		Me.OB_LTCLogicLow = New System.Windows.Forms.RadioButton
		Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage
		Me.Frame19 = New System.Windows.Forms.GroupBox
		Me._Frame32_1 = New System.Windows.Forms.GroupBox
		Me.OB_HPLEmgStop = New System.Windows.Forms.RadioButton
		Me.OB_HPLDecStop = New System.Windows.Forms.RadioButton
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.OB_HPLLogLow = New System.Windows.Forms.RadioButton
		Me.OB_HPLLogHigh = New System.Windows.Forms.RadioButton
		Me.Frame20 = New System.Windows.Forms.GroupBox
		Me.Frame28 = New System.Windows.Forms.GroupBox
		Me.OB_SoftLimitEmgStop = New System.Windows.Forms.RadioButton
		Me.OB_SoftLimitDecStop = New System.Windows.Forms.RadioButton
		Me.T_SNLPos = New System.Windows.Forms.TextBox
		Me.T_SPLPos = New System.Windows.Forms.TextBox
		Me._Frame34_1 = New System.Windows.Forms.GroupBox
		Me.OB_SoftLimitEnable = New System.Windows.Forms.RadioButton
		Me.OB_SoftLimitDisable = New System.Windows.Forms.RadioButton
		Me.Frame27 = New System.Windows.Forms.GroupBox
		Me.Frame35 = New System.Windows.Forms.GroupBox
		Me.OB_SNLEncCounter = New System.Windows.Forms.RadioButton
		Me.OB_SNLComCounter = New System.Windows.Forms.RadioButton
		Me._Frame34_0 = New System.Windows.Forms.GroupBox
		Me._OB_SNLDisable_0 = New System.Windows.Forms.RadioButton
		Me._OB_SNLEnable_0 = New System.Windows.Forms.RadioButton
		Me.Frame26 = New System.Windows.Forms.GroupBox
		Me.Frame31 = New System.Windows.Forms.GroupBox
		Me.OB_SPLEncCounter = New System.Windows.Forms.RadioButton
		Me.OB_SPLComCounter = New System.Windows.Forms.RadioButton
		Me.Frame30 = New System.Windows.Forms.GroupBox
		Me.OB_SPLDisable = New System.Windows.Forms.RadioButton
		Me.OB_SPLEnable = New System.Windows.Forms.RadioButton
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Frame21 = New System.Windows.Forms.GroupBox
		Me.Frame38 = New System.Windows.Forms.GroupBox
		Me.OptionEMGEnable = New System.Windows.Forms.RadioButton
		Me.OptionEMGDisable = New System.Windows.Forms.RadioButton
		Me.Frame44 = New System.Windows.Forms.GroupBox
		Me.OptionEmgLogicLow = New System.Windows.Forms.RadioButton
		Me.OptionEmgLogicHigh = New System.Windows.Forms.RadioButton
		Me.Frame39 = New System.Windows.Forms.GroupBox
		Me.Frame22 = New System.Windows.Forms.GroupBox
		Me.OptionSDdisable = New System.Windows.Forms.RadioButton
		Me.OptionSDenable = New System.Windows.Forms.RadioButton
		Me.Frame41 = New System.Windows.Forms.GroupBox
		Me.OptionSDlogicHigh = New System.Windows.Forms.RadioButton
		Me.OptionSDlogicLow = New System.Windows.Forms.RadioButton
		Me.Frame43 = New System.Windows.Forms.GroupBox
		Me._OptionSDMode_0 = New System.Windows.Forms.RadioButton
		Me._OptionSDMode_1 = New System.Windows.Forms.RadioButton
		Me._OptionSDMode_2 = New System.Windows.Forms.RadioButton
		Me._OptionSDMode_3 = New System.Windows.Forms.RadioButton
		Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage
		Me.Frame37 = New System.Windows.Forms.GroupBox
		Me.T_ExDriveVel = New System.Windows.Forms.TextBox
		Me.T_HWheelLength = New System.Windows.Forms.TextBox
		Me.Frame40 = New System.Windows.Forms.GroupBox
		Me.OB_EXOutMode2 = New System.Windows.Forms.RadioButton
		Me.OB_EXOutMode1 = New System.Windows.Forms.RadioButton
		Me.OB_EXOutMode0 = New System.Windows.Forms.RadioButton
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Frame36 = New System.Windows.Forms.GroupBox
		Me.OB_EXJOG = New System.Windows.Forms.RadioButton
		Me.OB_EXHWheel = New System.Windows.Forms.RadioButton
		Me.OB_EXDisable = New System.Windows.Forms.RadioButton
		Me.Frame29 = New System.Windows.Forms.GroupBox
		Me.Frame45 = New System.Windows.Forms.GroupBox
		Me.OB_ERCLogicLow = New System.Windows.Forms.RadioButton
		Me.OB_ERCLogicHigh = New System.Windows.Forms.RadioButton
		Me.Frame33 = New System.Windows.Forms.GroupBox
		Me.OB_ERCenable = New System.Windows.Forms.RadioButton
		Me.OB_ERCdisable = New System.Windows.Forms.RadioButton
		Me.Frame46 = New System.Windows.Forms.GroupBox
		Me.Frame48 = New System.Windows.Forms.GroupBox
		Me.OB_PCSLogicLow = New System.Windows.Forms.RadioButton
		Me.OB_PCSLogicHigh = New System.Windows.Forms.RadioButton
		Me.Frame47 = New System.Windows.Forms.GroupBox
		Me.OB_PCSenable = New System.Windows.Forms.RadioButton
		Me.OB_PCSdisable = New System.Windows.Forms.RadioButton
		Me.Frame49 = New System.Windows.Forms.GroupBox
		Me.Frame25 = New System.Windows.Forms.GroupBox
		Me.OB_ALMLogicLow = New System.Windows.Forms.RadioButton
		Me.OB_ALMLogicHigh = New System.Windows.Forms.RadioButton
		Me._Frame32_0 = New System.Windows.Forms.GroupBox
		Me.OB_ALMimdstop = New System.Windows.Forms.RadioButton
		Me.OB_ALMdecstop = New System.Windows.Forms.RadioButton
		Me.Frame16 = New System.Windows.Forms.GroupBox
		Me.Frame17 = New System.Windows.Forms.GroupBox
		Me.OB_INPEnable = New System.Windows.Forms.RadioButton
		Me.OB_INPDisable = New System.Windows.Forms.RadioButton
		Me.Frame18 = New System.Windows.Forms.GroupBox
		Me.OB_INPLogicLow = New System.Windows.Forms.RadioButton
		Me.OB_INPLogicHigh = New System.Windows.Forms.RadioButton
		Me.ChB_SaveHParaAxis = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.Frame32 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.Frame34 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.Frame9 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.Label11 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.OB_LoadHParaAxis = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.OB_PulseMode = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.OB_SNLDisable = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.OB_SNLEnable = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.OptionLatchALL = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.OptionSDMode = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.Shape1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Frame13.SuspendLayout()
		Me.Frame12.SuspendLayout()
		Me.SSTab1.SuspendLayout()
		Me._SSTab1_TabPage0.SuspendLayout()
		Me.Frame5.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		CType(Me.Picture2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me._SSTab1_TabPage1.SuspendLayout()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame4.SuspendLayout()
		Me._Frame9_1.SuspendLayout()
		Me.Frame8.SuspendLayout()
		Me.Frame42.SuspendLayout()
		Me._SSTab1_TabPage2.SuspendLayout()
		Me.Frame15.SuspendLayout()
		Me.Frame24.SuspendLayout()
		Me.Frame14.SuspendLayout()
		Me.Frame6.SuspendLayout()
		Me._Frame9_0.SuspendLayout()
		Me.Frame10.SuspendLayout()
		Me._Frame9_2.SuspendLayout()
		Me.Frame11.SuspendLayout()
		Me.Frame7.SuspendLayout()
		Me._SSTab1_TabPage3.SuspendLayout()
		Me.Frame19.SuspendLayout()
		Me._Frame32_1.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.Frame20.SuspendLayout()
		Me.Frame28.SuspendLayout()
		Me._Frame34_1.SuspendLayout()
		Me.Frame27.SuspendLayout()
		Me.Frame35.SuspendLayout()
		Me._Frame34_0.SuspendLayout()
		Me.Frame26.SuspendLayout()
		Me.Frame31.SuspendLayout()
		Me.Frame30.SuspendLayout()
		Me.Frame21.SuspendLayout()
		Me.Frame38.SuspendLayout()
		Me.Frame44.SuspendLayout()
		Me.Frame39.SuspendLayout()
		Me.Frame22.SuspendLayout()
		Me.Frame41.SuspendLayout()
		Me.Frame43.SuspendLayout()
		Me._SSTab1_TabPage4.SuspendLayout()
		Me.Frame37.SuspendLayout()
		Me.Frame40.SuspendLayout()
		Me.Frame36.SuspendLayout()
		Me.Frame29.SuspendLayout()
		Me.Frame45.SuspendLayout()
		Me.Frame33.SuspendLayout()
		Me.Frame46.SuspendLayout()
		Me.Frame48.SuspendLayout()
		Me.Frame47.SuspendLayout()
		Me.Frame49.SuspendLayout()
		Me.Frame25.SuspendLayout()
		Me._Frame32_0.SuspendLayout()
		Me.Frame16.SuspendLayout()
		Me.Frame17.SuspendLayout()
		Me.Frame18.SuspendLayout()
		CType(Me.ChB_SaveHParaAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Frame32, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Frame34, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Frame9, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.OB_LoadHParaAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.OB_PulseMode, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.OB_SNLDisable, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.OB_SNLEnable, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.OptionLatchALL, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.OptionSDMode, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Shape1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Frame13
		'
		Me.Frame13.BackColor = System.Drawing.SystemColors.Control
		Me.Frame13.Controls.Add(Me._ChB_SaveHParaAxis_3)
		Me.Frame13.Controls.Add(Me._ChB_SaveHParaAxis_2)
		Me.Frame13.Controls.Add(Me._ChB_SaveHParaAxis_1)
		Me.Frame13.Controls.Add(Me._ChB_SaveHParaAxis_0)
		Me.Frame13.Controls.Add(Me.CB_SaveHardPara)
		Me.Frame13.ForeColor = System.Drawing.Color.Blue
		Me.Frame13.Location = New System.Drawing.Point(280, 352)
		Me.Frame13.Name = "Frame13"
		Me.Frame13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame13.Size = New System.Drawing.Size(217, 65)
		Me.Frame13.TabIndex = 2
		Me.Frame13.TabStop = False
		Me.Frame13.Text = "保存参数到指定轴"
		'
		'_ChB_SaveHParaAxis_3
		'
		Me._ChB_SaveHParaAxis_3.BackColor = System.Drawing.SystemColors.Control
		Me._ChB_SaveHParaAxis_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._ChB_SaveHParaAxis_3.Enabled = False
		Me._ChB_SaveHParaAxis_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChB_SaveHParaAxis.SetIndex(Me._ChB_SaveHParaAxis_3, CType(3, Short))
		Me._ChB_SaveHParaAxis_3.Location = New System.Drawing.Point(80, 40)
		Me._ChB_SaveHParaAxis_3.Name = "_ChB_SaveHParaAxis_3"
		Me._ChB_SaveHParaAxis_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ChB_SaveHParaAxis_3.Size = New System.Drawing.Size(57, 17)
		Me._ChB_SaveHParaAxis_3.TabIndex = 11
		Me._ChB_SaveHParaAxis_3.Text = "第3轴"
		Me._ChB_SaveHParaAxis_3.UseVisualStyleBackColor = False
		Me._ChB_SaveHParaAxis_3.Visible = False
		'
		'_ChB_SaveHParaAxis_2
		'
		Me._ChB_SaveHParaAxis_2.BackColor = System.Drawing.SystemColors.Control
		Me._ChB_SaveHParaAxis_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._ChB_SaveHParaAxis_2.Enabled = False
		Me._ChB_SaveHParaAxis_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChB_SaveHParaAxis.SetIndex(Me._ChB_SaveHParaAxis_2, CType(2, Short))
		Me._ChB_SaveHParaAxis_2.Location = New System.Drawing.Point(32, 40)
		Me._ChB_SaveHParaAxis_2.Name = "_ChB_SaveHParaAxis_2"
		Me._ChB_SaveHParaAxis_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ChB_SaveHParaAxis_2.Size = New System.Drawing.Size(57, 17)
		Me._ChB_SaveHParaAxis_2.TabIndex = 10
		Me._ChB_SaveHParaAxis_2.Text = "第2轴"
		Me._ChB_SaveHParaAxis_2.UseVisualStyleBackColor = False
		Me._ChB_SaveHParaAxis_2.Visible = False
		'
		'_ChB_SaveHParaAxis_1
		'
		Me._ChB_SaveHParaAxis_1.BackColor = System.Drawing.SystemColors.Control
		Me._ChB_SaveHParaAxis_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._ChB_SaveHParaAxis_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChB_SaveHParaAxis.SetIndex(Me._ChB_SaveHParaAxis_1, CType(1, Short))
		Me._ChB_SaveHParaAxis_1.Location = New System.Drawing.Point(80, 24)
		Me._ChB_SaveHParaAxis_1.Name = "_ChB_SaveHParaAxis_1"
		Me._ChB_SaveHParaAxis_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ChB_SaveHParaAxis_1.Size = New System.Drawing.Size(57, 17)
		Me._ChB_SaveHParaAxis_1.TabIndex = 9
		Me._ChB_SaveHParaAxis_1.Text = "第1轴"
		Me._ChB_SaveHParaAxis_1.UseVisualStyleBackColor = False
		'
		'_ChB_SaveHParaAxis_0
		'
		Me._ChB_SaveHParaAxis_0.BackColor = System.Drawing.SystemColors.Control
		Me._ChB_SaveHParaAxis_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._ChB_SaveHParaAxis_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChB_SaveHParaAxis.SetIndex(Me._ChB_SaveHParaAxis_0, CType(0, Short))
		Me._ChB_SaveHParaAxis_0.Location = New System.Drawing.Point(16, 24)
		Me._ChB_SaveHParaAxis_0.Name = "_ChB_SaveHParaAxis_0"
		Me._ChB_SaveHParaAxis_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ChB_SaveHParaAxis_0.Size = New System.Drawing.Size(57, 17)
		Me._ChB_SaveHParaAxis_0.TabIndex = 5
		Me._ChB_SaveHParaAxis_0.Text = "第0轴"
		Me._ChB_SaveHParaAxis_0.UseVisualStyleBackColor = False
		'
		'CB_SaveHardPara
		'
		Me.CB_SaveHardPara.BackColor = System.Drawing.SystemColors.Control
		Me.CB_SaveHardPara.Cursor = System.Windows.Forms.Cursors.Default
		Me.CB_SaveHardPara.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CB_SaveHardPara.Location = New System.Drawing.Point(144, 16)
		Me.CB_SaveHardPara.Name = "CB_SaveHardPara"
		Me.CB_SaveHardPara.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CB_SaveHardPara.Size = New System.Drawing.Size(57, 33)
		Me.CB_SaveHardPara.TabIndex = 3
		Me.CB_SaveHardPara.Text = "保存"
		Me.CB_SaveHardPara.UseVisualStyleBackColor = False
		'
		'Frame12
		'
		Me.Frame12.BackColor = System.Drawing.SystemColors.Control
		Me.Frame12.Controls.Add(Me._OB_LoadHParaAxis_3)
		Me.Frame12.Controls.Add(Me._OB_LoadHParaAxis_2)
		Me.Frame12.Controls.Add(Me._OB_LoadHParaAxis_1)
		Me.Frame12.Controls.Add(Me._OB_LoadHParaAxis_0)
		Me.Frame12.Controls.Add(Me.CB_LoadHardPara)
		Me.Frame12.ForeColor = System.Drawing.Color.Blue
		Me.Frame12.Location = New System.Drawing.Point(16, 352)
		Me.Frame12.Name = "Frame12"
		Me.Frame12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame12.Size = New System.Drawing.Size(225, 65)
		Me.Frame12.TabIndex = 0
		Me.Frame12.TabStop = False
		Me.Frame12.Text = "加载指定轴的参数"
		'
		'_OB_LoadHParaAxis_3
		'
		Me._OB_LoadHParaAxis_3.BackColor = System.Drawing.SystemColors.Control
		Me._OB_LoadHParaAxis_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._OB_LoadHParaAxis_3.Enabled = False
		Me._OB_LoadHParaAxis_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_LoadHParaAxis.SetIndex(Me._OB_LoadHParaAxis_3, CType(3, Short))
		Me._OB_LoadHParaAxis_3.Location = New System.Drawing.Point(80, 40)
		Me._OB_LoadHParaAxis_3.Name = "_OB_LoadHParaAxis_3"
		Me._OB_LoadHParaAxis_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OB_LoadHParaAxis_3.Size = New System.Drawing.Size(65, 17)
		Me._OB_LoadHParaAxis_3.TabIndex = 8
		Me._OB_LoadHParaAxis_3.TabStop = True
		Me._OB_LoadHParaAxis_3.Text = "第3轴"
		Me._OB_LoadHParaAxis_3.UseVisualStyleBackColor = False
		Me._OB_LoadHParaAxis_3.Visible = False
		'
		'_OB_LoadHParaAxis_2
		'
		Me._OB_LoadHParaAxis_2.BackColor = System.Drawing.SystemColors.Control
		Me._OB_LoadHParaAxis_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._OB_LoadHParaAxis_2.Enabled = False
		Me._OB_LoadHParaAxis_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_LoadHParaAxis.SetIndex(Me._OB_LoadHParaAxis_2, CType(2, Short))
		Me._OB_LoadHParaAxis_2.Location = New System.Drawing.Point(8, 40)
		Me._OB_LoadHParaAxis_2.Name = "_OB_LoadHParaAxis_2"
		Me._OB_LoadHParaAxis_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OB_LoadHParaAxis_2.Size = New System.Drawing.Size(65, 17)
		Me._OB_LoadHParaAxis_2.TabIndex = 7
		Me._OB_LoadHParaAxis_2.TabStop = True
		Me._OB_LoadHParaAxis_2.Text = "第2轴"
		Me._OB_LoadHParaAxis_2.UseVisualStyleBackColor = False
		Me._OB_LoadHParaAxis_2.Visible = False
		'
		'_OB_LoadHParaAxis_1
		'
		Me._OB_LoadHParaAxis_1.BackColor = System.Drawing.SystemColors.Control
		Me._OB_LoadHParaAxis_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._OB_LoadHParaAxis_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_LoadHParaAxis.SetIndex(Me._OB_LoadHParaAxis_1, CType(1, Short))
		Me._OB_LoadHParaAxis_1.Location = New System.Drawing.Point(72, 24)
		Me._OB_LoadHParaAxis_1.Name = "_OB_LoadHParaAxis_1"
		Me._OB_LoadHParaAxis_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OB_LoadHParaAxis_1.Size = New System.Drawing.Size(65, 17)
		Me._OB_LoadHParaAxis_1.TabIndex = 6
		Me._OB_LoadHParaAxis_1.TabStop = True
		Me._OB_LoadHParaAxis_1.Text = "第1轴"
		Me._OB_LoadHParaAxis_1.UseVisualStyleBackColor = False
		'
		'_OB_LoadHParaAxis_0
		'
		Me._OB_LoadHParaAxis_0.BackColor = System.Drawing.SystemColors.Control
		Me._OB_LoadHParaAxis_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._OB_LoadHParaAxis_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_LoadHParaAxis.SetIndex(Me._OB_LoadHParaAxis_0, CType(0, Short))
		Me._OB_LoadHParaAxis_0.Location = New System.Drawing.Point(8, 24)
		Me._OB_LoadHParaAxis_0.Name = "_OB_LoadHParaAxis_0"
		Me._OB_LoadHParaAxis_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OB_LoadHParaAxis_0.Size = New System.Drawing.Size(65, 17)
		Me._OB_LoadHParaAxis_0.TabIndex = 4
		Me._OB_LoadHParaAxis_0.TabStop = True
		Me._OB_LoadHParaAxis_0.Text = "第0轴"
		Me._OB_LoadHParaAxis_0.UseVisualStyleBackColor = False
		'
		'CB_LoadHardPara
		'
		Me.CB_LoadHardPara.BackColor = System.Drawing.SystemColors.Control
		Me.CB_LoadHardPara.Cursor = System.Windows.Forms.Cursors.Default
		Me.CB_LoadHardPara.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CB_LoadHardPara.Location = New System.Drawing.Point(152, 16)
		Me.CB_LoadHardPara.Name = "CB_LoadHardPara"
		Me.CB_LoadHardPara.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CB_LoadHardPara.Size = New System.Drawing.Size(57, 33)
		Me.CB_LoadHardPara.TabIndex = 1
		Me.CB_LoadHardPara.Text = "加载"
		Me.CB_LoadHardPara.UseVisualStyleBackColor = False
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
		Me.SSTab1.ForeColor = System.Drawing.Color.Blue
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab1.Location = New System.Drawing.Point(8, 8)
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.Size = New System.Drawing.Size(497, 338)
		Me.SSTab1.TabIndex = 24
		'
		'_SSTab1_TabPage0
		'
		Me._SSTab1_TabPage0.Controls.Add(Me.Frame23)
		Me._SSTab1_TabPage0.Controls.Add(Me.Frame5)
		Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
		Me._SSTab1_TabPage0.Size = New System.Drawing.Size(489, 312)
		Me._SSTab1_TabPage0.TabIndex = 0
		Me._SSTab1_TabPage0.Text = "脉冲设置"
		'
		'Frame23
		'
		Me.Frame23.BackColor = System.Drawing.SystemColors.Control
		Me.Frame23.ForeColor = System.Drawing.Color.Blue
		Me.Frame23.Location = New System.Drawing.Point(412, 168)
		Me.Frame23.Name = "Frame23"
		Me.Frame23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame23.Size = New System.Drawing.Size(40, 97)
		Me.Frame23.TabIndex = 43
		Me.Frame23.TabStop = False
		Me.Frame23.Text = "脉冲模式"
		Me.Frame23.Visible = False
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(Me._OB_PulseMode_7)
		Me.Frame5.Controls.Add(Me.Frame2)
		Me.Frame5.Controls.Add(Me._OB_PulseMode_6)
		Me.Frame5.Controls.Add(Me.Frame1)
		Me.Frame5.Controls.Add(Me._OB_PulseMode_0)
		Me.Frame5.Controls.Add(Me._OB_PulseMode_1)
		Me.Frame5.Controls.Add(Me._OB_PulseMode_2)
		Me.Frame5.Controls.Add(Me._OB_PulseMode_3)
		Me.Frame5.Controls.Add(Me._OB_PulseMode_4)
		Me.Frame5.Controls.Add(Me._OB_PulseMode_5)
		Me.Frame5.Controls.Add(Me.Picture2)
		Me.Frame5.ForeColor = System.Drawing.Color.Blue
		Me.Frame5.Location = New System.Drawing.Point(16, 40)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(473, 257)
		Me.Frame5.TabIndex = 25
		Me.Frame5.TabStop = False
		Me.Frame5.Text = "脉冲类型"
		'
		'_OB_PulseMode_7
		'
		Me._OB_PulseMode_7.BackColor = System.Drawing.SystemColors.Control
		Me._OB_PulseMode_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._OB_PulseMode_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_PulseMode.SetIndex(Me._OB_PulseMode_7, CType(7, Short))
		Me._OB_PulseMode_7.Location = New System.Drawing.Point(216, 72)
		Me._OB_PulseMode_7.Name = "_OB_PulseMode_7"
		Me._OB_PulseMode_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OB_PulseMode_7.Size = New System.Drawing.Size(113, 17)
		Me._OB_PulseMode_7.TabIndex = 119
		Me._OB_PulseMode_7.TabStop = True
		Me._OB_PulseMode_7.Text = "类型7(正交脉冲)"
		Me._OB_PulseMode_7.UseVisualStyleBackColor = False
		Me._OB_PulseMode_7.Visible = False
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.OB_PlslogicLow)
		Me.Frame2.Controls.Add(Me.OB_PlslogicHigh)
		Me.Frame2.ForeColor = System.Drawing.Color.Blue
		Me.Frame2.Location = New System.Drawing.Point(407, 1)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(70, 89)
		Me.Frame2.TabIndex = 44
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "脉冲输出有效电平"
		Me.Frame2.Visible = False
		'
		'OB_PlslogicLow
		'
		Me.OB_PlslogicLow.BackColor = System.Drawing.SystemColors.Control
		Me.OB_PlslogicLow.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_PlslogicLow.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_PlslogicLow.Location = New System.Drawing.Point(16, 32)
		Me.OB_PlslogicLow.Name = "OB_PlslogicLow"
		Me.OB_PlslogicLow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_PlslogicLow.Size = New System.Drawing.Size(89, 17)
		Me.OB_PlslogicLow.TabIndex = 46
		Me.OB_PlslogicLow.TabStop = True
		Me.OB_PlslogicLow.Text = "下降沿有效"
		Me.OB_PlslogicLow.UseVisualStyleBackColor = False
		'
		'OB_PlslogicHigh
		'
		Me.OB_PlslogicHigh.BackColor = System.Drawing.SystemColors.Control
		Me.OB_PlslogicHigh.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_PlslogicHigh.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_PlslogicHigh.Location = New System.Drawing.Point(16, 56)
		Me.OB_PlslogicHigh.Name = "OB_PlslogicHigh"
		Me.OB_PlslogicHigh.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_PlslogicHigh.Size = New System.Drawing.Size(89, 17)
		Me.OB_PlslogicHigh.TabIndex = 45
		Me.OB_PlslogicHigh.TabStop = True
		Me.OB_PlslogicHigh.Text = "上升沿有效"
		Me.OB_PlslogicHigh.UseVisualStyleBackColor = False
		'
		'_OB_PulseMode_6
		'
		Me._OB_PulseMode_6.BackColor = System.Drawing.SystemColors.Control
		Me._OB_PulseMode_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._OB_PulseMode_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_PulseMode.SetIndex(Me._OB_PulseMode_6, CType(6, Short))
		Me._OB_PulseMode_6.Location = New System.Drawing.Point(56, 72)
		Me._OB_PulseMode_6.Name = "_OB_PulseMode_6"
		Me._OB_PulseMode_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OB_PulseMode_6.Size = New System.Drawing.Size(113, 17)
		Me._OB_PulseMode_6.TabIndex = 118
		Me._OB_PulseMode_6.TabStop = True
		Me._OB_PulseMode_6.Text = "类型6(正交脉冲)"
		Me._OB_PulseMode_6.UseVisualStyleBackColor = False
		Me._OB_PulseMode_6.Visible = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.OB_PlsmodePlsDir)
		Me.Frame1.Controls.Add(Me.OB_PlsmodeCWCCW)
		Me.Frame1.ForeColor = System.Drawing.Color.Blue
		Me.Frame1.Location = New System.Drawing.Point(368, 24)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(105, 81)
		Me.Frame1.TabIndex = 47
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "脉冲指令类型"
		Me.Frame1.Visible = False
		'
		'OB_PlsmodePlsDir
		'
		Me.OB_PlsmodePlsDir.BackColor = System.Drawing.SystemColors.Control
		Me.OB_PlsmodePlsDir.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_PlsmodePlsDir.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_PlsmodePlsDir.Location = New System.Drawing.Point(16, 24)
		Me.OB_PlsmodePlsDir.Name = "OB_PlsmodePlsDir"
		Me.OB_PlsmodePlsDir.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_PlsmodePlsDir.Size = New System.Drawing.Size(81, 17)
		Me.OB_PlsmodePlsDir.TabIndex = 49
		Me.OB_PlsmodePlsDir.TabStop = True
		Me.OB_PlsmodePlsDir.Text = "脉冲/方向"
		Me.OB_PlsmodePlsDir.UseVisualStyleBackColor = False
		'
		'OB_PlsmodeCWCCW
		'
		Me.OB_PlsmodeCWCCW.BackColor = System.Drawing.SystemColors.Control
		Me.OB_PlsmodeCWCCW.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_PlsmodeCWCCW.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_PlsmodeCWCCW.Location = New System.Drawing.Point(16, 48)
		Me.OB_PlsmodeCWCCW.Name = "OB_PlsmodeCWCCW"
		Me.OB_PlsmodeCWCCW.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_PlsmodeCWCCW.Size = New System.Drawing.Size(89, 17)
		Me.OB_PlsmodeCWCCW.TabIndex = 48
		Me.OB_PlsmodeCWCCW.TabStop = True
		Me.OB_PlsmodeCWCCW.Text = "脉冲/脉冲"
		Me.OB_PlsmodeCWCCW.UseVisualStyleBackColor = False
		'
		'_OB_PulseMode_0
		'
		Me._OB_PulseMode_0.BackColor = System.Drawing.SystemColors.Control
		Me._OB_PulseMode_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._OB_PulseMode_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_PulseMode.SetIndex(Me._OB_PulseMode_0, CType(0, Short))
		Me._OB_PulseMode_0.Location = New System.Drawing.Point(56, 24)
		Me._OB_PulseMode_0.Name = "_OB_PulseMode_0"
		Me._OB_PulseMode_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OB_PulseMode_0.Size = New System.Drawing.Size(121, 17)
		Me._OB_PulseMode_0.TabIndex = 32
		Me._OB_PulseMode_0.TabStop = True
		Me._OB_PulseMode_0.Text = "类型0(脉冲+方向)"
		Me._OB_PulseMode_0.UseVisualStyleBackColor = False
		'
		'_OB_PulseMode_1
		'
		Me._OB_PulseMode_1.BackColor = System.Drawing.SystemColors.Control
		Me._OB_PulseMode_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._OB_PulseMode_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_PulseMode.SetIndex(Me._OB_PulseMode_1, CType(1, Short))
		Me._OB_PulseMode_1.Location = New System.Drawing.Point(216, 24)
		Me._OB_PulseMode_1.Name = "_OB_PulseMode_1"
		Me._OB_PulseMode_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OB_PulseMode_1.Size = New System.Drawing.Size(129, 17)
		Me._OB_PulseMode_1.TabIndex = 31
		Me._OB_PulseMode_1.TabStop = True
		Me._OB_PulseMode_1.Text = "类型1(脉冲+方向)"
		Me._OB_PulseMode_1.UseVisualStyleBackColor = False
		'
		'_OB_PulseMode_2
		'
		Me._OB_PulseMode_2.BackColor = System.Drawing.SystemColors.Control
		Me._OB_PulseMode_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._OB_PulseMode_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_PulseMode.SetIndex(Me._OB_PulseMode_2, CType(2, Short))
		Me._OB_PulseMode_2.Location = New System.Drawing.Point(56, 40)
		Me._OB_PulseMode_2.Name = "_OB_PulseMode_2"
		Me._OB_PulseMode_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OB_PulseMode_2.Size = New System.Drawing.Size(121, 17)
		Me._OB_PulseMode_2.TabIndex = 30
		Me._OB_PulseMode_2.TabStop = True
		Me._OB_PulseMode_2.Text = "类型2(脉冲+方向)"
		Me._OB_PulseMode_2.UseVisualStyleBackColor = False
		'
		'_OB_PulseMode_3
		'
		Me._OB_PulseMode_3.BackColor = System.Drawing.SystemColors.Control
		Me._OB_PulseMode_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._OB_PulseMode_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_PulseMode.SetIndex(Me._OB_PulseMode_3, CType(3, Short))
		Me._OB_PulseMode_3.Location = New System.Drawing.Point(216, 40)
		Me._OB_PulseMode_3.Name = "_OB_PulseMode_3"
		Me._OB_PulseMode_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OB_PulseMode_3.Size = New System.Drawing.Size(121, 17)
		Me._OB_PulseMode_3.TabIndex = 29
		Me._OB_PulseMode_3.TabStop = True
		Me._OB_PulseMode_3.Text = "类型3(脉冲+方向)"
		Me._OB_PulseMode_3.UseVisualStyleBackColor = False
		'
		'_OB_PulseMode_4
		'
		Me._OB_PulseMode_4.BackColor = System.Drawing.SystemColors.Control
		Me._OB_PulseMode_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._OB_PulseMode_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_PulseMode.SetIndex(Me._OB_PulseMode_4, CType(4, Short))
		Me._OB_PulseMode_4.Location = New System.Drawing.Point(56, 56)
		Me._OB_PulseMode_4.Name = "_OB_PulseMode_4"
		Me._OB_PulseMode_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OB_PulseMode_4.Size = New System.Drawing.Size(113, 17)
		Me._OB_PulseMode_4.TabIndex = 28
		Me._OB_PulseMode_4.TabStop = True
		Me._OB_PulseMode_4.Text = "类型4(双脉冲)"
		Me._OB_PulseMode_4.UseVisualStyleBackColor = False
		'
		'_OB_PulseMode_5
		'
		Me._OB_PulseMode_5.BackColor = System.Drawing.SystemColors.Control
		Me._OB_PulseMode_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._OB_PulseMode_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_PulseMode.SetIndex(Me._OB_PulseMode_5, CType(5, Short))
		Me._OB_PulseMode_5.Location = New System.Drawing.Point(216, 56)
		Me._OB_PulseMode_5.Name = "_OB_PulseMode_5"
		Me._OB_PulseMode_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OB_PulseMode_5.Size = New System.Drawing.Size(113, 17)
		Me._OB_PulseMode_5.TabIndex = 27
		Me._OB_PulseMode_5.TabStop = True
		Me._OB_PulseMode_5.Text = "类型5(双脉冲)"
		Me._OB_PulseMode_5.UseVisualStyleBackColor = False
		'
		'Picture2
		'
		Me.Picture2.BackColor = System.Drawing.SystemColors.Control
		Me.Picture2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Picture2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture2.Image = CType(resources.GetObject("Picture2.Image"), System.Drawing.Image)
		Me.Picture2.Location = New System.Drawing.Point(40, 96)
		Me.Picture2.Name = "Picture2"
		Me.Picture2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Picture2.Size = New System.Drawing.Size(348, 148)
		Me.Picture2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Picture2.TabIndex = 26
		Me.Picture2.TabStop = False
		'
		'_SSTab1_TabPage1
		'
		Me._SSTab1_TabPage1.Controls.Add(Me.PictureBox1)
		Me._SSTab1_TabPage1.Controls.Add(Me.Line2)
		Me._SSTab1_TabPage1.Controls.Add(Me.Line3)
		Me._SSTab1_TabPage1.Controls.Add(Me._Shape1_4)
		Me._SSTab1_TabPage1.Controls.Add(Me._Shape1_5)
		Me._SSTab1_TabPage1.Controls.Add(Me._Shape1_6)
		Me._SSTab1_TabPage1.Controls.Add(Me._Shape1_1)
		Me._SSTab1_TabPage1.Controls.Add(Me._Shape1_0)
		Me._SSTab1_TabPage1.Controls.Add(Me._Shape1_3)
		Me._SSTab1_TabPage1.Controls.Add(Me._Shape1_2)
		Me._SSTab1_TabPage1.Controls.Add(Me.Label5)
		Me._SSTab1_TabPage1.Controls.Add(Me.Label6)
		Me._SSTab1_TabPage1.Controls.Add(Me.Label7)
		Me._SSTab1_TabPage1.Controls.Add(Me.Label8)
		Me._SSTab1_TabPage1.Controls.Add(Me.Label9)
		Me._SSTab1_TabPage1.Controls.Add(Me.Picture1)
		Me._SSTab1_TabPage1.Controls.Add(Me.Frame4)
		Me._SSTab1_TabPage1.Controls.Add(Me.Frame42)
		Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
		Me._SSTab1_TabPage1.Size = New System.Drawing.Size(489, 312)
		Me._SSTab1_TabPage1.TabIndex = 1
		Me._SSTab1_TabPage1.Text = "回原点设置"
		'
		'PictureBox1
		'
		Me.PictureBox1.Image = My.Resources.Resources._2210org
		Me.PictureBox1.Location = New System.Drawing.Point(42, 200)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(434, 62)
		Me.PictureBox1.TabIndex = 94
		Me.PictureBox1.TabStop = False
		'
		'Line2
		'
		Me.Line2.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line2.Location = New System.Drawing.Point(-5000, 0)
		Me.Line2.Name = "Line2"
		Me.Line2.Size = New System.Drawing.Size(400, 1)
		Me.Line2.TabIndex = 0
		'
		'Line3
		'
		Me.Line3.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line3.Location = New System.Drawing.Point(-4952, 248)
		Me.Line3.Name = "Line3"
		Me.Line3.Size = New System.Drawing.Size(408, 1)
		Me.Line3.TabIndex = 1
		'
		'_Shape1_4
		'
		Me._Shape1_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Shape1_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape1.SetIndex(Me._Shape1_4, CType(4, Short))
		Me._Shape1_4.Location = New System.Drawing.Point(360, 208)
		Me._Shape1_4.Name = "_Shape1_4"
		Me._Shape1_4.Size = New System.Drawing.Size(25, 9)
		Me._Shape1_4.TabIndex = 2
		Me._Shape1_4.Visible = False
		'
		'_Shape1_5
		'
		Me._Shape1_5.BackColor = System.Drawing.Color.Red
		Me._Shape1_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Shape1_5.ForeColor = System.Drawing.Color.Black
		Me.Shape1.SetIndex(Me._Shape1_5, CType(5, Short))
		Me._Shape1_5.Location = New System.Drawing.Point(360, 216)
		Me._Shape1_5.Name = "_Shape1_5"
		Me._Shape1_5.Size = New System.Drawing.Size(9, 9)
		Me._Shape1_5.TabIndex = 3
		Me._Shape1_5.Text = "_Shape1_5"
		Me._Shape1_5.Visible = False
		'
		'_Shape1_6
		'
		Me._Shape1_6.BackColor = System.Drawing.Color.Red
		Me._Shape1_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Shape1_6.ForeColor = System.Drawing.Color.Black
		Me.Shape1.SetIndex(Me._Shape1_6, CType(6, Short))
		Me._Shape1_6.Location = New System.Drawing.Point(376, 216)
		Me._Shape1_6.Name = "_Shape1_6"
		Me._Shape1_6.Size = New System.Drawing.Size(9, 9)
		Me._Shape1_6.TabIndex = 4
		Me._Shape1_6.Text = "_Shape1_6"
		Me._Shape1_6.Visible = False
		'
		'_Shape1_1
		'
		Me._Shape1_1.BackColor = System.Drawing.Color.Red
		Me._Shape1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Shape1_1.ForeColor = System.Drawing.Color.Black
		Me.Shape1.SetIndex(Me._Shape1_1, CType(1, Short))
		Me._Shape1_1.Location = New System.Drawing.Point(440, 224)
		Me._Shape1_1.Name = "_Shape1_1"
		Me._Shape1_1.Size = New System.Drawing.Size(9, 9)
		Me._Shape1_1.TabIndex = 5
		Me._Shape1_1.Text = "_Shape1_1"
		Me._Shape1_1.Visible = False
		'
		'_Shape1_0
		'
		Me._Shape1_0.BackColor = System.Drawing.Color.Red
		Me._Shape1_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Shape1_0.ForeColor = System.Drawing.Color.Black
		Me.Shape1.SetIndex(Me._Shape1_0, CType(0, Short))
		Me._Shape1_0.Location = New System.Drawing.Point(56, 224)
		Me._Shape1_0.Name = "_Shape1_0"
		Me._Shape1_0.Size = New System.Drawing.Size(9, 9)
		Me._Shape1_0.TabIndex = 6
		Me._Shape1_0.Text = "_Shape1_0"
		Me._Shape1_0.Visible = False
		'
		'_Shape1_3
		'
		Me._Shape1_3.BackColor = System.Drawing.Color.Red
		Me._Shape1_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Shape1_3.ForeColor = System.Drawing.Color.Black
		Me.Shape1.SetIndex(Me._Shape1_3, CType(3, Short))
		Me._Shape1_3.Location = New System.Drawing.Point(288, 224)
		Me._Shape1_3.Name = "_Shape1_3"
		Me._Shape1_3.Size = New System.Drawing.Size(9, 9)
		Me._Shape1_3.TabIndex = 7
		Me._Shape1_3.Text = "_Shape1_3"
		Me._Shape1_3.Visible = False
		'
		'_Shape1_2
		'
		Me._Shape1_2.BackColor = System.Drawing.Color.Red
		Me._Shape1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Shape1_2.ForeColor = System.Drawing.Color.Black
		Me.Shape1.SetIndex(Me._Shape1_2, CType(2, Short))
		Me._Shape1_2.Location = New System.Drawing.Point(168, 224)
		Me._Shape1_2.Name = "_Shape1_2"
		Me._Shape1_2.Size = New System.Drawing.Size(9, 9)
		Me._Shape1_2.TabIndex = 8
		Me._Shape1_2.Text = "_Shape1_2"
		Me._Shape1_2.Visible = False
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(40, 200)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(49, 17)
		Me.Label5.TabIndex = 89
		Me.Label5.Text = "负向限位"
		Me.Label5.Visible = False
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(424, 200)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(49, 17)
		Me.Label6.TabIndex = 90
		Me.Label6.Text = "正向限位"
		Me.Label6.Visible = False
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(152, 240)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(49, 17)
		Me.Label7.TabIndex = 91
		Me.Label7.Text = "物理原点"
		Me.Label7.Visible = False
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(272, 240)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(49, 17)
		Me.Label8.TabIndex = 92
		Me.Label8.Text = "逻辑原点"
		Me.Label8.Visible = False
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Label9.Location = New System.Drawing.Point(68, 273)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(369, 27)
		Me.Label9.TabIndex = 93
		Me.Label9.Text = "注：物理原点即为原点开关，逻辑原点是相对物理原点指定偏移量的      位置；正负限位可以是硬件限位也可以是软件限位。"
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.SystemColors.Control
		Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(352, 184)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Picture1.Size = New System.Drawing.Size(49, 17)
		Me.Picture1.TabIndex = 50
		Me.Picture1.TabStop = False
		Me.Picture1.Visible = False
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me._Frame9_1)
		Me.Frame4.Controls.Add(Me.Frame8)
		Me.Frame4.ForeColor = System.Drawing.Color.Blue
		Me.Frame4.Location = New System.Drawing.Point(48, 14)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(385, 97)
		Me.Frame4.TabIndex = 88
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "找原点运动设置"
		'
		'_Frame9_1
		'
		Me._Frame9_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame9_1.Controls.Add(Me.OptionSMCHomeLowV)
		Me._Frame9_1.Controls.Add(Me.OptionSMCHomeHighV)
		Me._Frame9_1.ForeColor = System.Drawing.Color.Blue
		Me.Frame9.SetIndex(Me._Frame9_1, CType(1, Short))
		Me._Frame9_1.Location = New System.Drawing.Point(32, 16)
		Me._Frame9_1.Name = "_Frame9_1"
		Me._Frame9_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame9_1.Size = New System.Drawing.Size(121, 73)
		Me._Frame9_1.TabIndex = 17
		Me._Frame9_1.TabStop = False
		Me._Frame9_1.Text = "速度方式"
		'
		'OptionSMCHomeLowV
		'
		Me.OptionSMCHomeLowV.BackColor = System.Drawing.SystemColors.Control
		Me.OptionSMCHomeLowV.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionSMCHomeLowV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionSMCHomeLowV.Location = New System.Drawing.Point(16, 24)
		Me.OptionSMCHomeLowV.Name = "OptionSMCHomeLowV"
		Me.OptionSMCHomeLowV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionSMCHomeLowV.Size = New System.Drawing.Size(57, 17)
		Me.OptionSMCHomeLowV.TabIndex = 18
		Me.OptionSMCHomeLowV.TabStop = True
		Me.OptionSMCHomeLowV.Text = "低速"
		Me.OptionSMCHomeLowV.UseVisualStyleBackColor = False
		'
		'OptionSMCHomeHighV
		'
		Me.OptionSMCHomeHighV.BackColor = System.Drawing.SystemColors.Control
		Me.OptionSMCHomeHighV.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionSMCHomeHighV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionSMCHomeHighV.Location = New System.Drawing.Point(16, 48)
		Me.OptionSMCHomeHighV.Name = "OptionSMCHomeHighV"
		Me.OptionSMCHomeHighV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionSMCHomeHighV.Size = New System.Drawing.Size(89, 17)
		Me.OptionSMCHomeHighV.TabIndex = 19
		Me.OptionSMCHomeHighV.TabStop = True
		Me.OptionSMCHomeHighV.Text = "高速"
		Me.OptionSMCHomeHighV.UseVisualStyleBackColor = False
		'
		'Frame8
		'
		Me.Frame8.BackColor = System.Drawing.SystemColors.Control
		Me.Frame8.Controls.Add(Me.OB_HomeLogicLow)
		Me.Frame8.Controls.Add(Me.OB_HomeLogicHigh)
		Me.Frame8.ForeColor = System.Drawing.Color.Blue
		Me.Frame8.Location = New System.Drawing.Point(192, 16)
		Me.Frame8.Name = "Frame8"
		Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame8.Size = New System.Drawing.Size(137, 73)
		Me.Frame8.TabIndex = 20
		Me.Frame8.TabStop = False
		Me.Frame8.Text = "原点有效电平"
		'
		'OB_HomeLogicLow
		'
		Me.OB_HomeLogicLow.BackColor = System.Drawing.SystemColors.Control
		Me.OB_HomeLogicLow.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_HomeLogicLow.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_HomeLogicLow.Location = New System.Drawing.Point(16, 24)
		Me.OB_HomeLogicLow.Name = "OB_HomeLogicLow"
		Me.OB_HomeLogicLow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_HomeLogicLow.Size = New System.Drawing.Size(90, 17)
		Me.OB_HomeLogicLow.TabIndex = 21
		Me.OB_HomeLogicLow.TabStop = True
		Me.OB_HomeLogicLow.Text = "低电平有效"
		Me.OB_HomeLogicLow.UseVisualStyleBackColor = False
		'
		'OB_HomeLogicHigh
		'
		Me.OB_HomeLogicHigh.BackColor = System.Drawing.SystemColors.Control
		Me.OB_HomeLogicHigh.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_HomeLogicHigh.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_HomeLogicHigh.Location = New System.Drawing.Point(16, 48)
		Me.OB_HomeLogicHigh.Name = "OB_HomeLogicHigh"
		Me.OB_HomeLogicHigh.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_HomeLogicHigh.Size = New System.Drawing.Size(90, 17)
		Me.OB_HomeLogicHigh.TabIndex = 22
		Me.OB_HomeLogicHigh.TabStop = True
		Me.OB_HomeLogicHigh.Text = "高电平有效"
		Me.OB_HomeLogicHigh.UseVisualStyleBackColor = False
		'
		'Frame42
		'
		Me.Frame42.BackColor = System.Drawing.SystemColors.Control
		Me.Frame42.Controls.Add(Me.OptionSMChomeOnly)
		Me.Frame42.Controls.Add(Me.OptionSMChomeEZ)
		Me.Frame42.Controls.Add(Me.TextSMCEzNum)
		Me.Frame42.Controls.Add(Me._Label11_1)
		Me.Frame42.ForeColor = System.Drawing.Color.Blue
		Me.Frame42.Location = New System.Drawing.Point(48, 117)
		Me.Frame42.Name = "Frame42"
		Me.Frame42.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame42.Size = New System.Drawing.Size(217, 65)
		Me.Frame42.TabIndex = 12
		Me.Frame42.TabStop = False
		Me.Frame42.Text = "原点方式"
		'
		'OptionSMChomeOnly
		'
		Me.OptionSMChomeOnly.BackColor = System.Drawing.SystemColors.Control
		Me.OptionSMChomeOnly.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionSMChomeOnly.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionSMChomeOnly.Location = New System.Drawing.Point(16, 19)
		Me.OptionSMChomeOnly.Name = "OptionSMChomeOnly"
		Me.OptionSMChomeOnly.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionSMChomeOnly.Size = New System.Drawing.Size(89, 17)
		Me.OptionSMChomeOnly.TabIndex = 13
		Me.OptionSMChomeOnly.TabStop = True
		Me.OptionSMChomeOnly.Text = "只找原点"
		Me.OptionSMChomeOnly.UseVisualStyleBackColor = False
		'
		'OptionSMChomeEZ
		'
		Me.OptionSMChomeEZ.BackColor = System.Drawing.SystemColors.Control
		Me.OptionSMChomeEZ.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionSMChomeEZ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionSMChomeEZ.Location = New System.Drawing.Point(16, 42)
		Me.OptionSMChomeEZ.Name = "OptionSMChomeEZ"
		Me.OptionSMChomeEZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionSMChomeEZ.Size = New System.Drawing.Size(81, 17)
		Me.OptionSMChomeEZ.TabIndex = 14
		Me.OptionSMChomeEZ.TabStop = True
		Me.OptionSMChomeEZ.Text = "原点+EZ"
		Me.OptionSMChomeEZ.UseVisualStyleBackColor = False
		'
		'TextSMCEzNum
		'
		Me.TextSMCEzNum.AcceptsReturn = True
		Me.TextSMCEzNum.BackColor = System.Drawing.SystemColors.Window
		Me.TextSMCEzNum.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextSMCEzNum.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextSMCEzNum.Location = New System.Drawing.Point(96, 40)
		Me.TextSMCEzNum.MaxLength = 0
		Me.TextSMCEzNum.Name = "TextSMCEzNum"
		Me.TextSMCEzNum.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextSMCEzNum.Size = New System.Drawing.Size(25, 21)
		Me.TextSMCEzNum.TabIndex = 15
		Me.TextSMCEzNum.Text = "1"
		'
		'_Label11_1
		'
		Me._Label11_1.AutoSize = True
		Me._Label11_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label11_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label11_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.SetIndex(Me._Label11_1, CType(1, Short))
		Me._Label11_1.Location = New System.Drawing.Point(128, 44)
		Me._Label11_1.Name = "_Label11_1"
		Me._Label11_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label11_1.Size = New System.Drawing.Size(77, 12)
		Me._Label11_1.TabIndex = 16
		Me._Label11_1.Text = "EZ个数(1-16)"
		'
		'_SSTab1_TabPage2
		'
		Me._SSTab1_TabPage2.Controls.Add(Me.Label12)
		Me._SSTab1_TabPage2.Controls.Add(Me.Frame15)
		Me._SSTab1_TabPage2.Controls.Add(Me.Frame14)
		Me._SSTab1_TabPage2.Controls.Add(Me.Frame6)
		Me._SSTab1_TabPage2.Controls.Add(Me._Frame9_2)
		Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
		Me._SSTab1_TabPage2.Size = New System.Drawing.Size(489, 312)
		Me._SSTab1_TabPage2.TabIndex = 2
		Me._SSTab1_TabPage2.Text = "计数设置"
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Label12.Location = New System.Drawing.Point(175, 232)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(34, 22)
		Me.Label12.TabIndex = 94
		Me.Label12.Visible = False
		'
		'Frame15
		'
		Me.Frame15.BackColor = System.Drawing.SystemColors.Control
		Me.Frame15.Controls.Add(Me.Frame24)
		Me.Frame15.ForeColor = System.Drawing.Color.Blue
		Me.Frame15.Location = New System.Drawing.Point(32, 240)
		Me.Frame15.Name = "Frame15"
		Me.Frame15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame15.Size = New System.Drawing.Size(137, 97)
		Me.Frame15.TabIndex = 57
		Me.Frame15.TabStop = False
		Me.Frame15.Text = "ALARM信号"
		Me.Frame15.Visible = False
		'
		'Frame24
		'
		Me.Frame24.BackColor = System.Drawing.SystemColors.Control
		Me.Frame24.Controls.Add(Me.OB_ALMDisable)
		Me.Frame24.Controls.Add(Me.OB_ALMEnable)
		Me.Frame24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame24.Location = New System.Drawing.Point(16, 24)
		Me.Frame24.Name = "Frame24"
		Me.Frame24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame24.Size = New System.Drawing.Size(81, 73)
		Me.Frame24.TabIndex = 58
		Me.Frame24.TabStop = False
		Me.Frame24.Text = "ALARM使能"
		'
		'OB_ALMDisable
		'
		Me.OB_ALMDisable.BackColor = System.Drawing.SystemColors.Control
		Me.OB_ALMDisable.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_ALMDisable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_ALMDisable.Location = New System.Drawing.Point(8, 16)
		Me.OB_ALMDisable.Name = "OB_ALMDisable"
		Me.OB_ALMDisable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_ALMDisable.Size = New System.Drawing.Size(65, 17)
		Me.OB_ALMDisable.TabIndex = 60
		Me.OB_ALMDisable.TabStop = True
		Me.OB_ALMDisable.Text = "禁止"
		Me.OB_ALMDisable.UseVisualStyleBackColor = False
		'
		'OB_ALMEnable
		'
		Me.OB_ALMEnable.BackColor = System.Drawing.SystemColors.Control
		Me.OB_ALMEnable.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_ALMEnable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_ALMEnable.Location = New System.Drawing.Point(8, 40)
		Me.OB_ALMEnable.Name = "OB_ALMEnable"
		Me.OB_ALMEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_ALMEnable.Size = New System.Drawing.Size(57, 17)
		Me.OB_ALMEnable.TabIndex = 59
		Me.OB_ALMEnable.TabStop = True
		Me.OB_ALMEnable.Text = "使能"
		Me.OB_ALMEnable.UseVisualStyleBackColor = False
		'
		'Frame14
		'
		Me.Frame14.BackColor = System.Drawing.SystemColors.Control
		Me.Frame14.Controls.Add(Me.OB_IptmodeCWCCW)
		Me.Frame14.Controls.Add(Me.OB_IptmodeAB4)
		Me.Frame14.Controls.Add(Me.OB_IptmodeAB2)
		Me.Frame14.Controls.Add(Me.OB_IptmodeAB1)
		Me.Frame14.ForeColor = System.Drawing.Color.Blue
		Me.Frame14.Location = New System.Drawing.Point(40, 40)
		Me.Frame14.Name = "Frame14"
		Me.Frame14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame14.Size = New System.Drawing.Size(177, 145)
		Me.Frame14.TabIndex = 52
		Me.Frame14.TabStop = False
		Me.Frame14.Text = "脉冲输入模式"
		'
		'OB_IptmodeCWCCW
		'
		Me.OB_IptmodeCWCCW.BackColor = System.Drawing.SystemColors.Control
		Me.OB_IptmodeCWCCW.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_IptmodeCWCCW.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_IptmodeCWCCW.Location = New System.Drawing.Point(8, 16)
		Me.OB_IptmodeCWCCW.Name = "OB_IptmodeCWCCW"
		Me.OB_IptmodeCWCCW.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_IptmodeCWCCW.Size = New System.Drawing.Size(161, 25)
		Me.OB_IptmodeCWCCW.TabIndex = 56
		Me.OB_IptmodeCWCCW.TabStop = True
		Me.OB_IptmodeCWCCW.Text = "非AB相 （脉冲/方向）"
		Me.OB_IptmodeCWCCW.UseVisualStyleBackColor = False
		'
		'OB_IptmodeAB4
		'
		Me.OB_IptmodeAB4.BackColor = System.Drawing.SystemColors.Control
		Me.OB_IptmodeAB4.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_IptmodeAB4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_IptmodeAB4.Location = New System.Drawing.Point(8, 104)
		Me.OB_IptmodeAB4.Name = "OB_IptmodeAB4"
		Me.OB_IptmodeAB4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_IptmodeAB4.Size = New System.Drawing.Size(161, 25)
		Me.OB_IptmodeAB4.TabIndex = 55
		Me.OB_IptmodeAB4.TabStop = True
		Me.OB_IptmodeAB4.Text = "AB相 4倍计数（4X A/B）"
		Me.OB_IptmodeAB4.UseVisualStyleBackColor = False
		'
		'OB_IptmodeAB2
		'
		Me.OB_IptmodeAB2.BackColor = System.Drawing.SystemColors.Control
		Me.OB_IptmodeAB2.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_IptmodeAB2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_IptmodeAB2.Location = New System.Drawing.Point(8, 72)
		Me.OB_IptmodeAB2.Name = "OB_IptmodeAB2"
		Me.OB_IptmodeAB2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_IptmodeAB2.Size = New System.Drawing.Size(161, 25)
		Me.OB_IptmodeAB2.TabIndex = 54
		Me.OB_IptmodeAB2.TabStop = True
		Me.OB_IptmodeAB2.Text = "AB相 2倍计数（2X A/B）"
		Me.OB_IptmodeAB2.UseVisualStyleBackColor = False
		'
		'OB_IptmodeAB1
		'
		Me.OB_IptmodeAB1.BackColor = System.Drawing.SystemColors.Control
		Me.OB_IptmodeAB1.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_IptmodeAB1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_IptmodeAB1.Location = New System.Drawing.Point(8, 48)
		Me.OB_IptmodeAB1.Name = "OB_IptmodeAB1"
		Me.OB_IptmodeAB1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_IptmodeAB1.Size = New System.Drawing.Size(161, 17)
		Me.OB_IptmodeAB1.TabIndex = 53
		Me.OB_IptmodeAB1.TabStop = True
		Me.OB_IptmodeAB1.Text = "AB相 1倍计数（1X A/B）"
		Me.OB_IptmodeAB1.UseVisualStyleBackColor = False
		'
		'Frame6
		'
		Me.Frame6.BackColor = System.Drawing.SystemColors.Control
		Me.Frame6.Controls.Add(Me._Frame9_0)
		Me.Frame6.Controls.Add(Me.Frame10)
		Me.Frame6.ForeColor = System.Drawing.Color.Blue
		Me.Frame6.Location = New System.Drawing.Point(232, 40)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame6.Size = New System.Drawing.Size(257, 81)
		Me.Frame6.TabIndex = 104
		Me.Frame6.TabStop = False
		Me.Frame6.Text = "EZ信号设置"
		'
		'_Frame9_0
		'
		Me._Frame9_0.BackColor = System.Drawing.SystemColors.Control
		Me._Frame9_0.Controls.Add(Me.OB_EZEnable)
		Me._Frame9_0.Controls.Add(Me.OB_EZDisable)
		Me._Frame9_0.ForeColor = System.Drawing.Color.Blue
		Me.Frame9.SetIndex(Me._Frame9_0, CType(0, Short))
		Me._Frame9_0.Location = New System.Drawing.Point(136, 16)
		Me._Frame9_0.Name = "_Frame9_0"
		Me._Frame9_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame9_0.Size = New System.Drawing.Size(101, 57)
		Me._Frame9_0.TabIndex = 108
		Me._Frame9_0.TabStop = False
		Me._Frame9_0.Text = "EZ清零计数器"
		'
		'OB_EZEnable
		'
		Me.OB_EZEnable.BackColor = System.Drawing.SystemColors.Control
		Me.OB_EZEnable.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_EZEnable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_EZEnable.Location = New System.Drawing.Point(16, 32)
		Me.OB_EZEnable.Name = "OB_EZEnable"
		Me.OB_EZEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_EZEnable.Size = New System.Drawing.Size(67, 17)
		Me.OB_EZEnable.TabIndex = 110
		Me.OB_EZEnable.TabStop = True
		Me.OB_EZEnable.Text = "使能"
		Me.OB_EZEnable.UseVisualStyleBackColor = False
		'
		'OB_EZDisable
		'
		Me.OB_EZDisable.BackColor = System.Drawing.SystemColors.Control
		Me.OB_EZDisable.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_EZDisable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_EZDisable.Location = New System.Drawing.Point(16, 16)
		Me.OB_EZDisable.Name = "OB_EZDisable"
		Me.OB_EZDisable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_EZDisable.Size = New System.Drawing.Size(67, 17)
		Me.OB_EZDisable.TabIndex = 109
		Me.OB_EZDisable.TabStop = True
		Me.OB_EZDisable.Text = "禁止"
		Me.OB_EZDisable.UseVisualStyleBackColor = False
		'
		'Frame10
		'
		Me.Frame10.BackColor = System.Drawing.SystemColors.Control
		Me.Frame10.Controls.Add(Me.OB_EZLogicLow)
		Me.Frame10.Controls.Add(Me.OB_EZLogicHigh)
		Me.Frame10.ForeColor = System.Drawing.Color.Blue
		Me.Frame10.Location = New System.Drawing.Point(16, 16)
		Me.Frame10.Name = "Frame10"
		Me.Frame10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame10.Size = New System.Drawing.Size(89, 57)
		Me.Frame10.TabIndex = 105
		Me.Frame10.TabStop = False
		Me.Frame10.Text = "EZ有效电平"
		'
		'OB_EZLogicLow
		'
		Me.OB_EZLogicLow.BackColor = System.Drawing.SystemColors.Control
		Me.OB_EZLogicLow.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_EZLogicLow.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_EZLogicLow.Location = New System.Drawing.Point(16, 16)
		Me.OB_EZLogicLow.Name = "OB_EZLogicLow"
		Me.OB_EZLogicLow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_EZLogicLow.Size = New System.Drawing.Size(67, 17)
		Me.OB_EZLogicLow.TabIndex = 107
		Me.OB_EZLogicLow.TabStop = True
		Me.OB_EZLogicLow.Text = "低有效"
		Me.OB_EZLogicLow.UseVisualStyleBackColor = False
		'
		'OB_EZLogicHigh
		'
		Me.OB_EZLogicHigh.BackColor = System.Drawing.SystemColors.Control
		Me.OB_EZLogicHigh.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_EZLogicHigh.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_EZLogicHigh.Location = New System.Drawing.Point(16, 32)
		Me.OB_EZLogicHigh.Name = "OB_EZLogicHigh"
		Me.OB_EZLogicHigh.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_EZLogicHigh.Size = New System.Drawing.Size(67, 17)
		Me.OB_EZLogicHigh.TabIndex = 106
		Me.OB_EZLogicHigh.TabStop = True
		Me.OB_EZLogicHigh.Text = "高有效"
		Me.OB_EZLogicHigh.UseVisualStyleBackColor = False
		'
		'_Frame9_2
		'
		Me._Frame9_2.BackColor = System.Drawing.SystemColors.Control
		Me._Frame9_2.Controls.Add(Me.Frame11)
		Me._Frame9_2.Controls.Add(Me.Frame7)
		Me._Frame9_2.ForeColor = System.Drawing.Color.Blue
		Me.Frame9.SetIndex(Me._Frame9_2, CType(2, Short))
		Me._Frame9_2.Location = New System.Drawing.Point(232, 136)
		Me._Frame9_2.Name = "_Frame9_2"
		Me._Frame9_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame9_2.Size = New System.Drawing.Size(257, 97)
		Me._Frame9_2.TabIndex = 111
		Me._Frame9_2.TabStop = False
		Me._Frame9_2.Text = "触发方式"
		'
		'Frame11
		'
		Me.Frame11.BackColor = System.Drawing.SystemColors.Control
		Me.Frame11.Controls.Add(Me._OptionLatchALL_1)
		Me.Frame11.Controls.Add(Me._OptionLatchALL_0)
		Me.Frame11.ForeColor = System.Drawing.Color.Blue
		Me.Frame11.Location = New System.Drawing.Point(136, 16)
		Me.Frame11.Name = "Frame11"
		Me.Frame11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame11.Size = New System.Drawing.Size(101, 57)
		Me.Frame11.TabIndex = 115
		Me.Frame11.TabStop = False
		Me.Frame11.Text = "锁存方式"
		'
		'_OptionLatchALL_1
		'
		Me._OptionLatchALL_1.BackColor = System.Drawing.SystemColors.Control
		Me._OptionLatchALL_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._OptionLatchALL_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionLatchALL.SetIndex(Me._OptionLatchALL_1, CType(1, Short))
		Me._OptionLatchALL_1.Location = New System.Drawing.Point(16, 32)
		Me._OptionLatchALL_1.Name = "_OptionLatchALL_1"
		Me._OptionLatchALL_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OptionLatchALL_1.Size = New System.Drawing.Size(67, 17)
		Me._OptionLatchALL_1.TabIndex = 117
		Me._OptionLatchALL_1.TabStop = True
		Me._OptionLatchALL_1.Text = "单轴"
		Me._OptionLatchALL_1.UseVisualStyleBackColor = False
		'
		'_OptionLatchALL_0
		'
		Me._OptionLatchALL_0.BackColor = System.Drawing.SystemColors.Control
		Me._OptionLatchALL_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._OptionLatchALL_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionLatchALL.SetIndex(Me._OptionLatchALL_0, CType(0, Short))
		Me._OptionLatchALL_0.Location = New System.Drawing.Point(16, 16)
		Me._OptionLatchALL_0.Name = "_OptionLatchALL_0"
		Me._OptionLatchALL_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OptionLatchALL_0.Size = New System.Drawing.Size(67, 17)
		Me._OptionLatchALL_0.TabIndex = 116
		Me._OptionLatchALL_0.TabStop = True
		Me._OptionLatchALL_0.Text = "所有轴"
		Me._OptionLatchALL_0.UseVisualStyleBackColor = False
		'
		'Frame7
		'
		Me.Frame7.BackColor = System.Drawing.SystemColors.Control
		Me.Frame7.Controls.Add(Me.OB_LTCLogicHigh)
		Me.Frame7.Controls.Add(Me.OB_LTCLogicLow)
		Me.Frame7.ForeColor = System.Drawing.Color.Blue
		Me.Frame7.Location = New System.Drawing.Point(16, 16)
		Me.Frame7.Name = "Frame7"
		Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame7.Size = New System.Drawing.Size(89, 57)
		Me.Frame7.TabIndex = 112
		Me.Frame7.TabStop = False
		Me.Frame7.Text = "LTC有效电平"
		'
		'OB_LTCLogicHigh
		'
		Me.OB_LTCLogicHigh.BackColor = System.Drawing.SystemColors.Control
		Me.OB_LTCLogicHigh.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_LTCLogicHigh.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_LTCLogicHigh.Location = New System.Drawing.Point(16, 32)
		Me.OB_LTCLogicHigh.Name = "OB_LTCLogicHigh"
		Me.OB_LTCLogicHigh.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_LTCLogicHigh.Size = New System.Drawing.Size(67, 17)
		Me.OB_LTCLogicHigh.TabIndex = 114
		Me.OB_LTCLogicHigh.TabStop = True
		Me.OB_LTCLogicHigh.Text = "高有效"
		Me.OB_LTCLogicHigh.UseVisualStyleBackColor = False
		'
		'OB_LTCLogicLow
		'
		Me.OB_LTCLogicLow.BackColor = System.Drawing.SystemColors.Control
		Me.OB_LTCLogicLow.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_LTCLogicLow.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_LTCLogicLow.Location = New System.Drawing.Point(16, 16)
		Me.OB_LTCLogicLow.Name = "OB_LTCLogicLow"
		Me.OB_LTCLogicLow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_LTCLogicLow.Size = New System.Drawing.Size(67, 17)
		Me.OB_LTCLogicLow.TabIndex = 113
		Me.OB_LTCLogicLow.TabStop = True
		Me.OB_LTCLogicLow.Text = "低有效"
		Me.OB_LTCLogicLow.UseVisualStyleBackColor = False
		'
		'_SSTab1_TabPage3
		'
		Me._SSTab1_TabPage3.Controls.Add(Me.Frame19)
		Me._SSTab1_TabPage3.Controls.Add(Me.Frame20)
		Me._SSTab1_TabPage3.Controls.Add(Me.Frame21)
		Me._SSTab1_TabPage3.Controls.Add(Me.Frame39)
		Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
		Me._SSTab1_TabPage3.Size = New System.Drawing.Size(489, 312)
		Me._SSTab1_TabPage3.TabIndex = 3
		Me._SSTab1_TabPage3.Text = "限位设置"
		'
		'Frame19
		'
		Me.Frame19.BackColor = System.Drawing.SystemColors.Control
		Me.Frame19.Controls.Add(Me._Frame32_1)
		Me.Frame19.Controls.Add(Me.Frame3)
		Me.Frame19.ForeColor = System.Drawing.Color.Blue
		Me.Frame19.Location = New System.Drawing.Point(16, 32)
		Me.Frame19.Name = "Frame19"
		Me.Frame19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame19.Size = New System.Drawing.Size(225, 137)
		Me.Frame19.TabIndex = 61
		Me.Frame19.TabStop = False
		Me.Frame19.Text = "硬件限位"
		'
		'_Frame32_1
		'
		Me._Frame32_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame32_1.Controls.Add(Me.OB_HPLEmgStop)
		Me._Frame32_1.Controls.Add(Me.OB_HPLDecStop)
		Me._Frame32_1.ForeColor = System.Drawing.Color.Blue
		Me.Frame32.SetIndex(Me._Frame32_1, CType(1, Short))
		Me._Frame32_1.Location = New System.Drawing.Point(8, 24)
		Me._Frame32_1.Name = "_Frame32_1"
		Me._Frame32_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame32_1.Size = New System.Drawing.Size(193, 41)
		Me._Frame32_1.TabIndex = 101
		Me._Frame32_1.TabStop = False
		Me._Frame32_1.Text = "响应方式"
		'
		'OB_HPLEmgStop
		'
		Me.OB_HPLEmgStop.BackColor = System.Drawing.SystemColors.Control
		Me.OB_HPLEmgStop.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_HPLEmgStop.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_HPLEmgStop.Location = New System.Drawing.Point(8, 16)
		Me.OB_HPLEmgStop.Name = "OB_HPLEmgStop"
		Me.OB_HPLEmgStop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_HPLEmgStop.Size = New System.Drawing.Size(81, 17)
		Me.OB_HPLEmgStop.TabIndex = 103
		Me.OB_HPLEmgStop.TabStop = True
		Me.OB_HPLEmgStop.Text = "立即停止"
		Me.OB_HPLEmgStop.UseVisualStyleBackColor = False
		'
		'OB_HPLDecStop
		'
		Me.OB_HPLDecStop.BackColor = System.Drawing.SystemColors.Control
		Me.OB_HPLDecStop.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_HPLDecStop.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_HPLDecStop.Location = New System.Drawing.Point(104, 16)
		Me.OB_HPLDecStop.Name = "OB_HPLDecStop"
		Me.OB_HPLDecStop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_HPLDecStop.Size = New System.Drawing.Size(73, 17)
		Me.OB_HPLDecStop.TabIndex = 102
		Me.OB_HPLDecStop.TabStop = True
		Me.OB_HPLDecStop.Text = "减速停止"
		Me.OB_HPLDecStop.UseVisualStyleBackColor = False
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.OB_HPLLogLow)
		Me.Frame3.Controls.Add(Me.OB_HPLLogHigh)
		Me.Frame3.ForeColor = System.Drawing.Color.Blue
		Me.Frame3.Location = New System.Drawing.Point(8, 88)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(193, 41)
		Me.Frame3.TabIndex = 98
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "有效电平"
		'
		'OB_HPLLogLow
		'
		Me.OB_HPLLogLow.BackColor = System.Drawing.SystemColors.Control
		Me.OB_HPLLogLow.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_HPLLogLow.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_HPLLogLow.Location = New System.Drawing.Point(8, 16)
		Me.OB_HPLLogLow.Name = "OB_HPLLogLow"
		Me.OB_HPLLogLow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_HPLLogLow.Size = New System.Drawing.Size(86, 17)
		Me.OB_HPLLogLow.TabIndex = 100
		Me.OB_HPLLogLow.TabStop = True
		Me.OB_HPLLogLow.Text = "低电平有效"
		Me.OB_HPLLogLow.UseVisualStyleBackColor = False
		'
		'OB_HPLLogHigh
		'
		Me.OB_HPLLogHigh.BackColor = System.Drawing.SystemColors.Control
		Me.OB_HPLLogHigh.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_HPLLogHigh.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_HPLLogHigh.Location = New System.Drawing.Point(104, 16)
		Me.OB_HPLLogHigh.Name = "OB_HPLLogHigh"
		Me.OB_HPLLogHigh.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_HPLLogHigh.Size = New System.Drawing.Size(86, 17)
		Me.OB_HPLLogHigh.TabIndex = 99
		Me.OB_HPLLogHigh.TabStop = True
		Me.OB_HPLLogHigh.Text = "高电平有效"
		Me.OB_HPLLogHigh.UseVisualStyleBackColor = False
		'
		'Frame20
		'
		Me.Frame20.BackColor = System.Drawing.SystemColors.Control
		Me.Frame20.Controls.Add(Me.Frame28)
		Me.Frame20.Controls.Add(Me.T_SNLPos)
		Me.Frame20.Controls.Add(Me.T_SPLPos)
		Me.Frame20.Controls.Add(Me._Frame34_1)
		Me.Frame20.Controls.Add(Me.Frame27)
		Me.Frame20.Controls.Add(Me.Frame26)
		Me.Frame20.Controls.Add(Me.Label4)
		Me.Frame20.Controls.Add(Me.Label3)
		Me.Frame20.ForeColor = System.Drawing.Color.Blue
		Me.Frame20.Location = New System.Drawing.Point(272, 296)
		Me.Frame20.Name = "Frame20"
		Me.Frame20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame20.Size = New System.Drawing.Size(225, 209)
		Me.Frame20.TabIndex = 62
		Me.Frame20.TabStop = False
		Me.Frame20.Text = "软件限位"
		Me.Frame20.Visible = False
		'
		'Frame28
		'
		Me.Frame28.BackColor = System.Drawing.SystemColors.Control
		Me.Frame28.Controls.Add(Me.OB_SoftLimitEmgStop)
		Me.Frame28.Controls.Add(Me.OB_SoftLimitDecStop)
		Me.Frame28.ForeColor = System.Drawing.Color.Blue
		Me.Frame28.Location = New System.Drawing.Point(16, 152)
		Me.Frame28.Name = "Frame28"
		Me.Frame28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame28.Size = New System.Drawing.Size(193, 41)
		Me.Frame28.TabIndex = 95
		Me.Frame28.TabStop = False
		Me.Frame28.Text = "响应方式"
		'
		'OB_SoftLimitEmgStop
		'
		Me.OB_SoftLimitEmgStop.BackColor = System.Drawing.SystemColors.Control
		Me.OB_SoftLimitEmgStop.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_SoftLimitEmgStop.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_SoftLimitEmgStop.Location = New System.Drawing.Point(8, 16)
		Me.OB_SoftLimitEmgStop.Name = "OB_SoftLimitEmgStop"
		Me.OB_SoftLimitEmgStop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_SoftLimitEmgStop.Size = New System.Drawing.Size(73, 17)
		Me.OB_SoftLimitEmgStop.TabIndex = 97
		Me.OB_SoftLimitEmgStop.TabStop = True
		Me.OB_SoftLimitEmgStop.Text = "立即停止"
		Me.OB_SoftLimitEmgStop.UseVisualStyleBackColor = False
		'
		'OB_SoftLimitDecStop
		'
		Me.OB_SoftLimitDecStop.BackColor = System.Drawing.SystemColors.Control
		Me.OB_SoftLimitDecStop.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_SoftLimitDecStop.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_SoftLimitDecStop.Location = New System.Drawing.Point(104, 16)
		Me.OB_SoftLimitDecStop.Name = "OB_SoftLimitDecStop"
		Me.OB_SoftLimitDecStop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_SoftLimitDecStop.Size = New System.Drawing.Size(73, 17)
		Me.OB_SoftLimitDecStop.TabIndex = 96
		Me.OB_SoftLimitDecStop.TabStop = True
		Me.OB_SoftLimitDecStop.Text = "减速停止"
		Me.OB_SoftLimitDecStop.UseVisualStyleBackColor = False
		'
		'T_SNLPos
		'
		Me.T_SNLPos.AcceptsReturn = True
		Me.T_SNLPos.BackColor = System.Drawing.SystemColors.Window
		Me.T_SNLPos.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.T_SNLPos.ForeColor = System.Drawing.SystemColors.WindowText
		Me.T_SNLPos.Location = New System.Drawing.Point(104, 120)
		Me.T_SNLPos.MaxLength = 0
		Me.T_SNLPos.Name = "T_SNLPos"
		Me.T_SNLPos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.T_SNLPos.Size = New System.Drawing.Size(97, 21)
		Me.T_SNLPos.TabIndex = 81
		Me.T_SNLPos.Text = "0"
		'
		'T_SPLPos
		'
		Me.T_SPLPos.AcceptsReturn = True
		Me.T_SPLPos.BackColor = System.Drawing.SystemColors.Window
		Me.T_SPLPos.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.T_SPLPos.ForeColor = System.Drawing.SystemColors.WindowText
		Me.T_SPLPos.Location = New System.Drawing.Point(104, 88)
		Me.T_SPLPos.MaxLength = 0
		Me.T_SPLPos.Name = "T_SPLPos"
		Me.T_SPLPos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.T_SPLPos.Size = New System.Drawing.Size(97, 21)
		Me.T_SPLPos.TabIndex = 80
		Me.T_SPLPos.Text = "0"
		'
		'_Frame34_1
		'
		Me._Frame34_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame34_1.Controls.Add(Me.OB_SoftLimitEnable)
		Me._Frame34_1.Controls.Add(Me.OB_SoftLimitDisable)
		Me._Frame34_1.ForeColor = System.Drawing.Color.Blue
		Me.Frame34.SetIndex(Me._Frame34_1, CType(1, Short))
		Me._Frame34_1.Location = New System.Drawing.Point(16, 24)
		Me._Frame34_1.Name = "_Frame34_1"
		Me._Frame34_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame34_1.Size = New System.Drawing.Size(193, 41)
		Me._Frame34_1.TabIndex = 77
		Me._Frame34_1.TabStop = False
		Me._Frame34_1.Text = "软件限位使能"
		'
		'OB_SoftLimitEnable
		'
		Me.OB_SoftLimitEnable.BackColor = System.Drawing.SystemColors.Control
		Me.OB_SoftLimitEnable.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_SoftLimitEnable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_SoftLimitEnable.Location = New System.Drawing.Point(112, 16)
		Me.OB_SoftLimitEnable.Name = "OB_SoftLimitEnable"
		Me.OB_SoftLimitEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_SoftLimitEnable.Size = New System.Drawing.Size(81, 17)
		Me.OB_SoftLimitEnable.TabIndex = 79
		Me.OB_SoftLimitEnable.TabStop = True
		Me.OB_SoftLimitEnable.Text = "使能"
		Me.OB_SoftLimitEnable.UseVisualStyleBackColor = False
		'
		'OB_SoftLimitDisable
		'
		Me.OB_SoftLimitDisable.BackColor = System.Drawing.SystemColors.Control
		Me.OB_SoftLimitDisable.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_SoftLimitDisable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_SoftLimitDisable.Location = New System.Drawing.Point(24, 16)
		Me.OB_SoftLimitDisable.Name = "OB_SoftLimitDisable"
		Me.OB_SoftLimitDisable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_SoftLimitDisable.Size = New System.Drawing.Size(73, 17)
		Me.OB_SoftLimitDisable.TabIndex = 78
		Me.OB_SoftLimitDisable.TabStop = True
		Me.OB_SoftLimitDisable.Text = "禁止"
		Me.OB_SoftLimitDisable.UseVisualStyleBackColor = False
		'
		'Frame27
		'
		Me.Frame27.BackColor = System.Drawing.SystemColors.Control
		Me.Frame27.Controls.Add(Me.Frame35)
		Me.Frame27.Controls.Add(Me._Frame34_0)
		Me.Frame27.ForeColor = System.Drawing.Color.Blue
		Me.Frame27.Location = New System.Drawing.Point(8, 176)
		Me.Frame27.Name = "Frame27"
		Me.Frame27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame27.Size = New System.Drawing.Size(209, 113)
		Me.Frame27.TabIndex = 70
		Me.Frame27.TabStop = False
		Me.Frame27.Text = "软件负限位"
		Me.Frame27.Visible = False
		'
		'Frame35
		'
		Me.Frame35.BackColor = System.Drawing.SystemColors.Control
		Me.Frame35.Controls.Add(Me.OB_SNLEncCounter)
		Me.Frame35.Controls.Add(Me.OB_SNLComCounter)
		Me.Frame35.ForeColor = System.Drawing.Color.Blue
		Me.Frame35.Location = New System.Drawing.Point(8, 64)
		Me.Frame35.Name = "Frame35"
		Me.Frame35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame35.Size = New System.Drawing.Size(193, 41)
		Me.Frame35.TabIndex = 74
		Me.Frame35.TabStop = False
		Me.Frame35.Text = "进行比较的计数器"
		Me.Frame35.Visible = False
		'
		'OB_SNLEncCounter
		'
		Me.OB_SNLEncCounter.BackColor = System.Drawing.SystemColors.Control
		Me.OB_SNLEncCounter.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_SNLEncCounter.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_SNLEncCounter.Location = New System.Drawing.Point(104, 16)
		Me.OB_SNLEncCounter.Name = "OB_SNLEncCounter"
		Me.OB_SNLEncCounter.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_SNLEncCounter.Size = New System.Drawing.Size(81, 17)
		Me.OB_SNLEncCounter.TabIndex = 76
		Me.OB_SNLEncCounter.TabStop = True
		Me.OB_SNLEncCounter.Text = "反馈计数器"
		Me.OB_SNLEncCounter.UseVisualStyleBackColor = False
		'
		'OB_SNLComCounter
		'
		Me.OB_SNLComCounter.BackColor = System.Drawing.SystemColors.Control
		Me.OB_SNLComCounter.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_SNLComCounter.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_SNLComCounter.Location = New System.Drawing.Point(8, 16)
		Me.OB_SNLComCounter.Name = "OB_SNLComCounter"
		Me.OB_SNLComCounter.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_SNLComCounter.Size = New System.Drawing.Size(89, 17)
		Me.OB_SNLComCounter.TabIndex = 75
		Me.OB_SNLComCounter.TabStop = True
		Me.OB_SNLComCounter.Text = "命令计数器"
		Me.OB_SNLComCounter.UseVisualStyleBackColor = False
		'
		'_Frame34_0
		'
		Me._Frame34_0.BackColor = System.Drawing.SystemColors.Control
		Me._Frame34_0.Controls.Add(Me._OB_SNLDisable_0)
		Me._Frame34_0.Controls.Add(Me._OB_SNLEnable_0)
		Me._Frame34_0.ForeColor = System.Drawing.Color.Blue
		Me.Frame34.SetIndex(Me._Frame34_0, CType(0, Short))
		Me._Frame34_0.Location = New System.Drawing.Point(8, -8)
		Me._Frame34_0.Name = "_Frame34_0"
		Me._Frame34_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame34_0.Size = New System.Drawing.Size(193, 41)
		Me._Frame34_0.TabIndex = 71
		Me._Frame34_0.TabStop = False
		Me._Frame34_0.Text = "软件限位使能"
		'
		'_OB_SNLDisable_0
		'
		Me._OB_SNLDisable_0.BackColor = System.Drawing.SystemColors.Control
		Me._OB_SNLDisable_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._OB_SNLDisable_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_SNLDisable.SetIndex(Me._OB_SNLDisable_0, CType(0, Short))
		Me._OB_SNLDisable_0.Location = New System.Drawing.Point(8, 16)
		Me._OB_SNLDisable_0.Name = "_OB_SNLDisable_0"
		Me._OB_SNLDisable_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OB_SNLDisable_0.Size = New System.Drawing.Size(73, 17)
		Me._OB_SNLDisable_0.TabIndex = 73
		Me._OB_SNLDisable_0.TabStop = True
		Me._OB_SNLDisable_0.Text = "禁止"
		Me._OB_SNLDisable_0.UseVisualStyleBackColor = False
		'
		'_OB_SNLEnable_0
		'
		Me._OB_SNLEnable_0.BackColor = System.Drawing.SystemColors.Control
		Me._OB_SNLEnable_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._OB_SNLEnable_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_SNLEnable.SetIndex(Me._OB_SNLEnable_0, CType(0, Short))
		Me._OB_SNLEnable_0.Location = New System.Drawing.Point(104, 24)
		Me._OB_SNLEnable_0.Name = "_OB_SNLEnable_0"
		Me._OB_SNLEnable_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OB_SNLEnable_0.Size = New System.Drawing.Size(81, 17)
		Me._OB_SNLEnable_0.TabIndex = 72
		Me._OB_SNLEnable_0.TabStop = True
		Me._OB_SNLEnable_0.Text = "使能"
		Me._OB_SNLEnable_0.UseVisualStyleBackColor = False
		'
		'Frame26
		'
		Me.Frame26.BackColor = System.Drawing.SystemColors.Control
		Me.Frame26.Controls.Add(Me.Frame31)
		Me.Frame26.Controls.Add(Me.Frame30)
		Me.Frame26.ForeColor = System.Drawing.Color.Blue
		Me.Frame26.Location = New System.Drawing.Point(8, 184)
		Me.Frame26.Name = "Frame26"
		Me.Frame26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame26.Size = New System.Drawing.Size(209, 113)
		Me.Frame26.TabIndex = 63
		Me.Frame26.TabStop = False
		Me.Frame26.Text = "软件正限位"
		Me.Frame26.Visible = False
		'
		'Frame31
		'
		Me.Frame31.BackColor = System.Drawing.SystemColors.Control
		Me.Frame31.Controls.Add(Me.OB_SPLEncCounter)
		Me.Frame31.Controls.Add(Me.OB_SPLComCounter)
		Me.Frame31.ForeColor = System.Drawing.Color.Blue
		Me.Frame31.Location = New System.Drawing.Point(8, 64)
		Me.Frame31.Name = "Frame31"
		Me.Frame31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame31.Size = New System.Drawing.Size(193, 41)
		Me.Frame31.TabIndex = 67
		Me.Frame31.TabStop = False
		Me.Frame31.Text = "进行比较的计数器"
		Me.Frame31.Visible = False
		'
		'OB_SPLEncCounter
		'
		Me.OB_SPLEncCounter.BackColor = System.Drawing.SystemColors.Control
		Me.OB_SPLEncCounter.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_SPLEncCounter.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_SPLEncCounter.Location = New System.Drawing.Point(104, 16)
		Me.OB_SPLEncCounter.Name = "OB_SPLEncCounter"
		Me.OB_SPLEncCounter.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_SPLEncCounter.Size = New System.Drawing.Size(81, 17)
		Me.OB_SPLEncCounter.TabIndex = 69
		Me.OB_SPLEncCounter.TabStop = True
		Me.OB_SPLEncCounter.Text = "反馈计数器"
		Me.OB_SPLEncCounter.UseVisualStyleBackColor = False
		'
		'OB_SPLComCounter
		'
		Me.OB_SPLComCounter.BackColor = System.Drawing.SystemColors.Control
		Me.OB_SPLComCounter.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_SPLComCounter.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_SPLComCounter.Location = New System.Drawing.Point(8, 16)
		Me.OB_SPLComCounter.Name = "OB_SPLComCounter"
		Me.OB_SPLComCounter.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_SPLComCounter.Size = New System.Drawing.Size(81, 17)
		Me.OB_SPLComCounter.TabIndex = 68
		Me.OB_SPLComCounter.TabStop = True
		Me.OB_SPLComCounter.Text = "命令计数器"
		Me.OB_SPLComCounter.UseVisualStyleBackColor = False
		'
		'Frame30
		'
		Me.Frame30.BackColor = System.Drawing.SystemColors.Control
		Me.Frame30.Controls.Add(Me.OB_SPLDisable)
		Me.Frame30.Controls.Add(Me.OB_SPLEnable)
		Me.Frame30.ForeColor = System.Drawing.Color.Blue
		Me.Frame30.Location = New System.Drawing.Point(8, 16)
		Me.Frame30.Name = "Frame30"
		Me.Frame30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame30.Size = New System.Drawing.Size(193, 41)
		Me.Frame30.TabIndex = 64
		Me.Frame30.TabStop = False
		Me.Frame30.Text = "软件限位使能"
		'
		'OB_SPLDisable
		'
		Me.OB_SPLDisable.BackColor = System.Drawing.SystemColors.Control
		Me.OB_SPLDisable.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_SPLDisable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_SPLDisable.Location = New System.Drawing.Point(8, 16)
		Me.OB_SPLDisable.Name = "OB_SPLDisable"
		Me.OB_SPLDisable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_SPLDisable.Size = New System.Drawing.Size(73, 17)
		Me.OB_SPLDisable.TabIndex = 66
		Me.OB_SPLDisable.TabStop = True
		Me.OB_SPLDisable.Text = "禁止"
		Me.OB_SPLDisable.UseVisualStyleBackColor = False
		'
		'OB_SPLEnable
		'
		Me.OB_SPLEnable.BackColor = System.Drawing.SystemColors.Control
		Me.OB_SPLEnable.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_SPLEnable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_SPLEnable.Location = New System.Drawing.Point(104, 16)
		Me.OB_SPLEnable.Name = "OB_SPLEnable"
		Me.OB_SPLEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_SPLEnable.Size = New System.Drawing.Size(81, 17)
		Me.OB_SPLEnable.TabIndex = 65
		Me.OB_SPLEnable.TabStop = True
		Me.OB_SPLEnable.Text = "使能"
		Me.OB_SPLEnable.UseVisualStyleBackColor = False
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(16, 120)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(73, 17)
		Me.Label4.TabIndex = 83
		Me.Label4.Text = "软件负限位值"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(16, 88)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(81, 17)
		Me.Label3.TabIndex = 82
		Me.Label3.Text = "软件正限位值"
		'
		'Frame21
		'
		Me.Frame21.BackColor = System.Drawing.SystemColors.Control
		Me.Frame21.Controls.Add(Me.Frame38)
		Me.Frame21.Controls.Add(Me.Frame44)
		Me.Frame21.ForeColor = System.Drawing.Color.Blue
		Me.Frame21.Location = New System.Drawing.Point(16, 192)
		Me.Frame21.Name = "Frame21"
		Me.Frame21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame21.Size = New System.Drawing.Size(225, 105)
		Me.Frame21.TabIndex = 120
		Me.Frame21.TabStop = False
		Me.Frame21.Text = "EMG信号"
		'
		'Frame38
		'
		Me.Frame38.BackColor = System.Drawing.SystemColors.Control
		Me.Frame38.Controls.Add(Me.OptionEMGEnable)
		Me.Frame38.Controls.Add(Me.OptionEMGDisable)
		Me.Frame38.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame38.Location = New System.Drawing.Point(8, 24)
		Me.Frame38.Name = "Frame38"
		Me.Frame38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame38.Size = New System.Drawing.Size(81, 73)
		Me.Frame38.TabIndex = 124
		Me.Frame38.TabStop = False
		Me.Frame38.Text = "使能"
		'
		'OptionEMGEnable
		'
		Me.OptionEMGEnable.BackColor = System.Drawing.SystemColors.Control
		Me.OptionEMGEnable.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionEMGEnable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionEMGEnable.Location = New System.Drawing.Point(8, 40)
		Me.OptionEMGEnable.Name = "OptionEMGEnable"
		Me.OptionEMGEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionEMGEnable.Size = New System.Drawing.Size(65, 17)
		Me.OptionEMGEnable.TabIndex = 126
		Me.OptionEMGEnable.TabStop = True
		Me.OptionEMGEnable.Text = "使能"
		Me.OptionEMGEnable.UseVisualStyleBackColor = False
		'
		'OptionEMGDisable
		'
		Me.OptionEMGDisable.BackColor = System.Drawing.SystemColors.Control
		Me.OptionEMGDisable.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionEMGDisable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionEMGDisable.Location = New System.Drawing.Point(8, 16)
		Me.OptionEMGDisable.Name = "OptionEMGDisable"
		Me.OptionEMGDisable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionEMGDisable.Size = New System.Drawing.Size(65, 17)
		Me.OptionEMGDisable.TabIndex = 125
		Me.OptionEMGDisable.TabStop = True
		Me.OptionEMGDisable.Text = "禁止"
		Me.OptionEMGDisable.UseVisualStyleBackColor = False
		'
		'Frame44
		'
		Me.Frame44.BackColor = System.Drawing.SystemColors.Control
		Me.Frame44.Controls.Add(Me.OptionEmgLogicLow)
		Me.Frame44.Controls.Add(Me.OptionEmgLogicHigh)
		Me.Frame44.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame44.Location = New System.Drawing.Point(104, 24)
		Me.Frame44.Name = "Frame44"
		Me.Frame44.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame44.Size = New System.Drawing.Size(113, 73)
		Me.Frame44.TabIndex = 121
		Me.Frame44.TabStop = False
		Me.Frame44.Text = "有效电平"
		'
		'OptionEmgLogicLow
		'
		Me.OptionEmgLogicLow.BackColor = System.Drawing.SystemColors.Control
		Me.OptionEmgLogicLow.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionEmgLogicLow.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionEmgLogicLow.Location = New System.Drawing.Point(8, 16)
		Me.OptionEmgLogicLow.Name = "OptionEmgLogicLow"
		Me.OptionEmgLogicLow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionEmgLogicLow.Size = New System.Drawing.Size(86, 17)
		Me.OptionEmgLogicLow.TabIndex = 123
		Me.OptionEmgLogicLow.TabStop = True
		Me.OptionEmgLogicLow.Text = "低电平有效"
		Me.OptionEmgLogicLow.UseVisualStyleBackColor = False
		'
		'OptionEmgLogicHigh
		'
		Me.OptionEmgLogicHigh.BackColor = System.Drawing.SystemColors.Control
		Me.OptionEmgLogicHigh.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionEmgLogicHigh.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionEmgLogicHigh.Location = New System.Drawing.Point(8, 40)
		Me.OptionEmgLogicHigh.Name = "OptionEmgLogicHigh"
		Me.OptionEmgLogicHigh.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionEmgLogicHigh.Size = New System.Drawing.Size(86, 17)
		Me.OptionEmgLogicHigh.TabIndex = 122
		Me.OptionEmgLogicHigh.TabStop = True
		Me.OptionEmgLogicHigh.Text = "高电平有效"
		Me.OptionEmgLogicHigh.UseVisualStyleBackColor = False
		'
		'Frame39
		'
		Me.Frame39.BackColor = System.Drawing.SystemColors.Control
		Me.Frame39.Controls.Add(Me.Frame22)
		Me.Frame39.Controls.Add(Me.Frame41)
		Me.Frame39.Controls.Add(Me.Frame43)
		Me.Frame39.ForeColor = System.Drawing.Color.Blue
		Me.Frame39.Location = New System.Drawing.Point(264, 32)
		Me.Frame39.Name = "Frame39"
		Me.Frame39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame39.Size = New System.Drawing.Size(209, 177)
		Me.Frame39.TabIndex = 127
		Me.Frame39.TabStop = False
		Me.Frame39.Text = "SD信号"
		'
		'Frame22
		'
		Me.Frame22.BackColor = System.Drawing.SystemColors.Control
		Me.Frame22.Controls.Add(Me.OptionSDdisable)
		Me.Frame22.Controls.Add(Me.OptionSDenable)
		Me.Frame22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame22.Location = New System.Drawing.Point(8, 16)
		Me.Frame22.Name = "Frame22"
		Me.Frame22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame22.Size = New System.Drawing.Size(81, 73)
		Me.Frame22.TabIndex = 136
		Me.Frame22.TabStop = False
		Me.Frame22.Text = "使能"
		'
		'OptionSDdisable
		'
		Me.OptionSDdisable.BackColor = System.Drawing.SystemColors.Control
		Me.OptionSDdisable.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionSDdisable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionSDdisable.Location = New System.Drawing.Point(8, 16)
		Me.OptionSDdisable.Name = "OptionSDdisable"
		Me.OptionSDdisable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionSDdisable.Size = New System.Drawing.Size(65, 17)
		Me.OptionSDdisable.TabIndex = 138
		Me.OptionSDdisable.TabStop = True
		Me.OptionSDdisable.Text = "禁止"
		Me.OptionSDdisable.UseVisualStyleBackColor = False
		'
		'OptionSDenable
		'
		Me.OptionSDenable.BackColor = System.Drawing.SystemColors.Control
		Me.OptionSDenable.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionSDenable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionSDenable.Location = New System.Drawing.Point(8, 40)
		Me.OptionSDenable.Name = "OptionSDenable"
		Me.OptionSDenable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionSDenable.Size = New System.Drawing.Size(65, 17)
		Me.OptionSDenable.TabIndex = 137
		Me.OptionSDenable.TabStop = True
		Me.OptionSDenable.Text = "使能"
		Me.OptionSDenable.UseVisualStyleBackColor = False
		'
		'Frame41
		'
		Me.Frame41.BackColor = System.Drawing.SystemColors.Control
		Me.Frame41.Controls.Add(Me.OptionSDlogicHigh)
		Me.Frame41.Controls.Add(Me.OptionSDlogicLow)
		Me.Frame41.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame41.Location = New System.Drawing.Point(104, 16)
		Me.Frame41.Name = "Frame41"
		Me.Frame41.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame41.Size = New System.Drawing.Size(97, 73)
		Me.Frame41.TabIndex = 133
		Me.Frame41.TabStop = False
		Me.Frame41.Text = "SD有效电平"
		'
		'OptionSDlogicHigh
		'
		Me.OptionSDlogicHigh.BackColor = System.Drawing.SystemColors.Control
		Me.OptionSDlogicHigh.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionSDlogicHigh.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionSDlogicHigh.Location = New System.Drawing.Point(8, 40)
		Me.OptionSDlogicHigh.Name = "OptionSDlogicHigh"
		Me.OptionSDlogicHigh.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionSDlogicHigh.Size = New System.Drawing.Size(86, 17)
		Me.OptionSDlogicHigh.TabIndex = 135
		Me.OptionSDlogicHigh.TabStop = True
		Me.OptionSDlogicHigh.Text = "高电平有效"
		Me.OptionSDlogicHigh.UseVisualStyleBackColor = False
		'
		'OptionSDlogicLow
		'
		Me.OptionSDlogicLow.BackColor = System.Drawing.SystemColors.Control
		Me.OptionSDlogicLow.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionSDlogicLow.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionSDlogicLow.Location = New System.Drawing.Point(8, 16)
		Me.OptionSDlogicLow.Name = "OptionSDlogicLow"
		Me.OptionSDlogicLow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionSDlogicLow.Size = New System.Drawing.Size(86, 17)
		Me.OptionSDlogicLow.TabIndex = 134
		Me.OptionSDlogicLow.TabStop = True
		Me.OptionSDlogicLow.Text = "低电平有效"
		Me.OptionSDlogicLow.UseVisualStyleBackColor = False
		'
		'Frame43
		'
		Me.Frame43.BackColor = System.Drawing.SystemColors.Control
		Me.Frame43.Controls.Add(Me._OptionSDMode_0)
		Me.Frame43.Controls.Add(Me._OptionSDMode_1)
		Me.Frame43.Controls.Add(Me._OptionSDMode_2)
		Me.Frame43.Controls.Add(Me._OptionSDMode_3)
		Me.Frame43.ForeColor = System.Drawing.Color.Blue
		Me.Frame43.Location = New System.Drawing.Point(8, 96)
		Me.Frame43.Name = "Frame43"
		Me.Frame43.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame43.Size = New System.Drawing.Size(193, 65)
		Me.Frame43.TabIndex = 128
		Me.Frame43.TabStop = False
		Me.Frame43.Text = "信号锁存"
		'
		'_OptionSDMode_0
		'
		Me._OptionSDMode_0.BackColor = System.Drawing.SystemColors.Control
		Me._OptionSDMode_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._OptionSDMode_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionSDMode.SetIndex(Me._OptionSDMode_0, CType(0, Short))
		Me._OptionSDMode_0.Location = New System.Drawing.Point(8, 16)
		Me._OptionSDMode_0.Name = "_OptionSDMode_0"
		Me._OptionSDMode_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OptionSDMode_0.Size = New System.Drawing.Size(57, 17)
		Me._OptionSDMode_0.TabIndex = 132
		Me._OptionSDMode_0.TabStop = True
		Me._OptionSDMode_0.Text = "减速"
		Me._OptionSDMode_0.UseVisualStyleBackColor = False
		'
		'_OptionSDMode_1
		'
		Me._OptionSDMode_1.BackColor = System.Drawing.SystemColors.Control
		Me._OptionSDMode_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._OptionSDMode_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionSDMode.SetIndex(Me._OptionSDMode_1, CType(1, Short))
		Me._OptionSDMode_1.Location = New System.Drawing.Point(90, 16)
		Me._OptionSDMode_1.Name = "_OptionSDMode_1"
		Me._OptionSDMode_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OptionSDMode_1.Size = New System.Drawing.Size(97, 17)
		Me._OptionSDMode_1.TabIndex = 131
		Me._OptionSDMode_1.TabStop = True
		Me._OptionSDMode_1.Text = "减速到停"
		Me._OptionSDMode_1.UseVisualStyleBackColor = False
		'
		'_OptionSDMode_2
		'
		Me._OptionSDMode_2.BackColor = System.Drawing.SystemColors.Control
		Me._OptionSDMode_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._OptionSDMode_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionSDMode.SetIndex(Me._OptionSDMode_2, CType(2, Short))
		Me._OptionSDMode_2.Location = New System.Drawing.Point(8, 40)
		Me._OptionSDMode_2.Name = "_OptionSDMode_2"
		Me._OptionSDMode_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OptionSDMode_2.Size = New System.Drawing.Size(81, 17)
		Me._OptionSDMode_2.TabIndex = 130
		Me._OptionSDMode_2.TabStop = True
		Me._OptionSDMode_2.Text = "减速,锁存"
		Me._OptionSDMode_2.UseVisualStyleBackColor = False
		'
		'_OptionSDMode_3
		'
		Me._OptionSDMode_3.BackColor = System.Drawing.SystemColors.Control
		Me._OptionSDMode_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._OptionSDMode_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionSDMode.SetIndex(Me._OptionSDMode_3, CType(3, Short))
		Me._OptionSDMode_3.Location = New System.Drawing.Point(90, 40)
		Me._OptionSDMode_3.Name = "_OptionSDMode_3"
		Me._OptionSDMode_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OptionSDMode_3.Size = New System.Drawing.Size(101, 17)
		Me._OptionSDMode_3.TabIndex = 129
		Me._OptionSDMode_3.TabStop = True
		Me._OptionSDMode_3.Text = "减速到停,锁存"
		Me._OptionSDMode_3.UseVisualStyleBackColor = False
		'
		'_SSTab1_TabPage4
		'
		Me._SSTab1_TabPage4.Controls.Add(Me.Frame37)
		Me._SSTab1_TabPage4.Controls.Add(Me.Frame36)
		Me._SSTab1_TabPage4.Controls.Add(Me.Frame29)
		Me._SSTab1_TabPage4.Controls.Add(Me.Frame46)
		Me._SSTab1_TabPage4.Controls.Add(Me.Frame49)
		Me._SSTab1_TabPage4.Controls.Add(Me.Frame16)
		Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
		Me._SSTab1_TabPage4.Size = New System.Drawing.Size(489, 312)
		Me._SSTab1_TabPage4.TabIndex = 4
		Me._SSTab1_TabPage4.Text = "伺服信号"
		'
		'Frame37
		'
		Me.Frame37.BackColor = System.Drawing.SystemColors.Control
		Me.Frame37.Controls.Add(Me.T_ExDriveVel)
		Me.Frame37.Controls.Add(Me.T_HWheelLength)
		Me.Frame37.Controls.Add(Me.Frame40)
		Me.Frame37.Controls.Add(Me.Label14)
		Me.Frame37.Controls.Add(Me.Label13)
		Me.Frame37.Controls.Add(Me.Label2)
		Me.Frame37.ForeColor = System.Drawing.Color.Blue
		Me.Frame37.Location = New System.Drawing.Point(16, 264)
		Me.Frame37.Name = "Frame37"
		Me.Frame37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame37.Size = New System.Drawing.Size(465, 185)
		Me.Frame37.TabIndex = 33
		Me.Frame37.TabStop = False
		Me.Frame37.Text = "外部脉冲驱动模式"
		Me.Frame37.Visible = False
		'
		'T_ExDriveVel
		'
		Me.T_ExDriveVel.AcceptsReturn = True
		Me.T_ExDriveVel.BackColor = System.Drawing.SystemColors.Window
		Me.T_ExDriveVel.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.T_ExDriveVel.ForeColor = System.Drawing.SystemColors.WindowText
		Me.T_ExDriveVel.Location = New System.Drawing.Point(344, 64)
		Me.T_ExDriveVel.MaxLength = 0
		Me.T_ExDriveVel.Name = "T_ExDriveVel"
		Me.T_ExDriveVel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.T_ExDriveVel.Size = New System.Drawing.Size(105, 21)
		Me.T_ExDriveVel.TabIndex = 39
		Me.T_ExDriveVel.Text = "0"
		Me.T_ExDriveVel.Visible = False
		'
		'T_HWheelLength
		'
		Me.T_HWheelLength.AcceptsReturn = True
		Me.T_HWheelLength.BackColor = System.Drawing.SystemColors.Window
		Me.T_HWheelLength.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.T_HWheelLength.ForeColor = System.Drawing.SystemColors.WindowText
		Me.T_HWheelLength.Location = New System.Drawing.Point(344, 40)
		Me.T_HWheelLength.MaxLength = 0
		Me.T_HWheelLength.Name = "T_HWheelLength"
		Me.T_HWheelLength.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.T_HWheelLength.Size = New System.Drawing.Size(105, 21)
		Me.T_HWheelLength.TabIndex = 38
		Me.T_HWheelLength.Text = "0"
		Me.T_HWheelLength.Visible = False
		'
		'Frame40
		'
		Me.Frame40.BackColor = System.Drawing.SystemColors.Control
		Me.Frame40.Controls.Add(Me.OB_EXOutMode2)
		Me.Frame40.Controls.Add(Me.OB_EXOutMode1)
		Me.Frame40.Controls.Add(Me.OB_EXOutMode0)
		Me.Frame40.ForeColor = System.Drawing.Color.Blue
		Me.Frame40.Location = New System.Drawing.Point(24, 152)
		Me.Frame40.Name = "Frame40"
		Me.Frame40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame40.Size = New System.Drawing.Size(185, 129)
		Me.Frame40.TabIndex = 34
		Me.Frame40.TabStop = False
		Me.Frame40.Text = "输出轴"
		Me.Frame40.Visible = False
		'
		'OB_EXOutMode2
		'
		Me.OB_EXOutMode2.BackColor = System.Drawing.SystemColors.Control
		Me.OB_EXOutMode2.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_EXOutMode2.Enabled = False
		Me.OB_EXOutMode2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_EXOutMode2.Location = New System.Drawing.Point(16, 96)
		Me.OB_EXOutMode2.Name = "OB_EXOutMode2"
		Me.OB_EXOutMode2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_EXOutMode2.Size = New System.Drawing.Size(153, 17)
		Me.OB_EXOutMode2.TabIndex = 37
		Me.OB_EXOutMode2.TabStop = True
		Me.OB_EXOutMode2.Text = "控制四个轴同时输出"
		Me.OB_EXOutMode2.UseVisualStyleBackColor = False
		'
		'OB_EXOutMode1
		'
		Me.OB_EXOutMode1.BackColor = System.Drawing.SystemColors.Control
		Me.OB_EXOutMode1.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_EXOutMode1.Enabled = False
		Me.OB_EXOutMode1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_EXOutMode1.Location = New System.Drawing.Point(16, 56)
		Me.OB_EXOutMode1.Name = "OB_EXOutMode1"
		Me.OB_EXOutMode1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_EXOutMode1.Size = New System.Drawing.Size(153, 33)
		Me.OB_EXOutMode1.TabIndex = 36
		Me.OB_EXOutMode1.TabStop = True
		Me.OB_EXOutMode1.Text = "输出轴号由IN1和IN2决定(只适合第0轴和第1轴）"
		Me.OB_EXOutMode1.UseVisualStyleBackColor = False
		'
		'OB_EXOutMode0
		'
		Me.OB_EXOutMode0.BackColor = System.Drawing.SystemColors.Control
		Me.OB_EXOutMode0.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_EXOutMode0.Enabled = False
		Me.OB_EXOutMode0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_EXOutMode0.Location = New System.Drawing.Point(16, 32)
		Me.OB_EXOutMode0.Name = "OB_EXOutMode0"
		Me.OB_EXOutMode0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_EXOutMode0.Size = New System.Drawing.Size(153, 17)
		Me.OB_EXOutMode0.TabIndex = 35
		Me.OB_EXOutMode0.TabStop = True
		Me.OB_EXOutMode0.Text = "输出轴号与输入轴号对应"
		Me.OB_EXOutMode0.UseVisualStyleBackColor = False
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(232, 64)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(97, 17)
		Me.Label14.TabIndex = 42
		Me.Label14.Text = "外部脉冲驱动速度"
		Me.Label14.Visible = False
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(232, 40)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(97, 17)
		Me.Label13.TabIndex = 41
		Me.Label13.Text = "手轮模式脉冲长度"
		Me.Label13.Visible = False
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Label2.Location = New System.Drawing.Point(232, 104)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(217, 73)
		Me.Label2.TabIndex = 40
		Me.Label2.Visible = False
		'
		'Frame36
		'
		Me.Frame36.BackColor = System.Drawing.SystemColors.Control
		Me.Frame36.Controls.Add(Me.OB_EXJOG)
		Me.Frame36.Controls.Add(Me.OB_EXHWheel)
		Me.Frame36.Controls.Add(Me.OB_EXDisable)
		Me.Frame36.ForeColor = System.Drawing.Color.Blue
		Me.Frame36.Location = New System.Drawing.Point(16, 264)
		Me.Frame36.Name = "Frame36"
		Me.Frame36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame36.Size = New System.Drawing.Size(465, 41)
		Me.Frame36.TabIndex = 84
		Me.Frame36.TabStop = False
		Me.Frame36.Text = "外部脉冲驱动"
		Me.Frame36.Visible = False
		'
		'OB_EXJOG
		'
		Me.OB_EXJOG.BackColor = System.Drawing.SystemColors.Control
		Me.OB_EXJOG.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_EXJOG.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_EXJOG.Location = New System.Drawing.Point(184, 16)
		Me.OB_EXJOG.Name = "OB_EXJOG"
		Me.OB_EXJOG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_EXJOG.Size = New System.Drawing.Size(105, 17)
		Me.OB_EXJOG.TabIndex = 87
		Me.OB_EXJOG.TabStop = True
		Me.OB_EXJOG.Text = "JOG运动模式"
		Me.OB_EXJOG.UseVisualStyleBackColor = False
		'
		'OB_EXHWheel
		'
		Me.OB_EXHWheel.BackColor = System.Drawing.SystemColors.Control
		Me.OB_EXHWheel.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_EXHWheel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_EXHWheel.Location = New System.Drawing.Point(328, 16)
		Me.OB_EXHWheel.Name = "OB_EXHWheel"
		Me.OB_EXHWheel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_EXHWheel.Size = New System.Drawing.Size(113, 17)
		Me.OB_EXHWheel.TabIndex = 86
		Me.OB_EXHWheel.TabStop = True
		Me.OB_EXHWheel.Text = "手轮运动模式"
		Me.OB_EXHWheel.UseVisualStyleBackColor = False
		'
		'OB_EXDisable
		'
		Me.OB_EXDisable.BackColor = System.Drawing.SystemColors.Control
		Me.OB_EXDisable.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_EXDisable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_EXDisable.Location = New System.Drawing.Point(24, 16)
		Me.OB_EXDisable.Name = "OB_EXDisable"
		Me.OB_EXDisable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_EXDisable.Size = New System.Drawing.Size(121, 17)
		Me.OB_EXDisable.TabIndex = 85
		Me.OB_EXDisable.TabStop = True
		Me.OB_EXDisable.Text = "禁止外部脉冲驱动"
		Me.OB_EXDisable.UseVisualStyleBackColor = False
		'
		'Frame29
		'
		Me.Frame29.BackColor = System.Drawing.SystemColors.Control
		Me.Frame29.Controls.Add(Me.Frame45)
		Me.Frame29.Controls.Add(Me.Frame33)
		Me.Frame29.ForeColor = System.Drawing.Color.Blue
		Me.Frame29.Location = New System.Drawing.Point(240, 24)
		Me.Frame29.Name = "Frame29"
		Me.Frame29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame29.Size = New System.Drawing.Size(225, 105)
		Me.Frame29.TabIndex = 139
		Me.Frame29.TabStop = False
		Me.Frame29.Text = "ERC信号"
		'
		'Frame45
		'
		Me.Frame45.BackColor = System.Drawing.SystemColors.Control
		Me.Frame45.Controls.Add(Me.OB_ERCLogicLow)
		Me.Frame45.Controls.Add(Me.OB_ERCLogicHigh)
		Me.Frame45.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame45.Location = New System.Drawing.Point(112, 24)
		Me.Frame45.Name = "Frame45"
		Me.Frame45.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame45.Size = New System.Drawing.Size(97, 73)
		Me.Frame45.TabIndex = 143
		Me.Frame45.TabStop = False
		Me.Frame45.Text = "ERC有效电平"
		'
		'OB_ERCLogicLow
		'
		Me.OB_ERCLogicLow.BackColor = System.Drawing.SystemColors.Control
		Me.OB_ERCLogicLow.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_ERCLogicLow.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_ERCLogicLow.Location = New System.Drawing.Point(8, 16)
		Me.OB_ERCLogicLow.Name = "OB_ERCLogicLow"
		Me.OB_ERCLogicLow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_ERCLogicLow.Size = New System.Drawing.Size(85, 17)
		Me.OB_ERCLogicLow.TabIndex = 145
		Me.OB_ERCLogicLow.TabStop = True
		Me.OB_ERCLogicLow.Text = "低电平有效"
		Me.OB_ERCLogicLow.UseVisualStyleBackColor = False
		'
		'OB_ERCLogicHigh
		'
		Me.OB_ERCLogicHigh.BackColor = System.Drawing.SystemColors.Control
		Me.OB_ERCLogicHigh.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_ERCLogicHigh.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_ERCLogicHigh.Location = New System.Drawing.Point(8, 40)
		Me.OB_ERCLogicHigh.Name = "OB_ERCLogicHigh"
		Me.OB_ERCLogicHigh.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_ERCLogicHigh.Size = New System.Drawing.Size(85, 17)
		Me.OB_ERCLogicHigh.TabIndex = 144
		Me.OB_ERCLogicHigh.TabStop = True
		Me.OB_ERCLogicHigh.Text = "高电平有效"
		Me.OB_ERCLogicHigh.UseVisualStyleBackColor = False
		'
		'Frame33
		'
		Me.Frame33.BackColor = System.Drawing.SystemColors.Control
		Me.Frame33.Controls.Add(Me.OB_ERCenable)
		Me.Frame33.Controls.Add(Me.OB_ERCdisable)
		Me.Frame33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame33.Location = New System.Drawing.Point(16, 24)
		Me.Frame33.Name = "Frame33"
		Me.Frame33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame33.Size = New System.Drawing.Size(81, 73)
		Me.Frame33.TabIndex = 140
		Me.Frame33.TabStop = False
		Me.Frame33.Text = "使能"
		'
		'OB_ERCenable
		'
		Me.OB_ERCenable.BackColor = System.Drawing.SystemColors.Control
		Me.OB_ERCenable.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_ERCenable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_ERCenable.Location = New System.Drawing.Point(8, 40)
		Me.OB_ERCenable.Name = "OB_ERCenable"
		Me.OB_ERCenable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_ERCenable.Size = New System.Drawing.Size(65, 17)
		Me.OB_ERCenable.TabIndex = 142
		Me.OB_ERCenable.TabStop = True
		Me.OB_ERCenable.Text = "使能"
		Me.OB_ERCenable.UseVisualStyleBackColor = False
		'
		'OB_ERCdisable
		'
		Me.OB_ERCdisable.BackColor = System.Drawing.SystemColors.Control
		Me.OB_ERCdisable.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_ERCdisable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_ERCdisable.Location = New System.Drawing.Point(8, 16)
		Me.OB_ERCdisable.Name = "OB_ERCdisable"
		Me.OB_ERCdisable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_ERCdisable.Size = New System.Drawing.Size(65, 17)
		Me.OB_ERCdisable.TabIndex = 141
		Me.OB_ERCdisable.TabStop = True
		Me.OB_ERCdisable.Text = "禁止"
		Me.OB_ERCdisable.UseVisualStyleBackColor = False
		'
		'Frame46
		'
		Me.Frame46.BackColor = System.Drawing.SystemColors.Control
		Me.Frame46.Controls.Add(Me.Frame48)
		Me.Frame46.Controls.Add(Me.Frame47)
		Me.Frame46.ForeColor = System.Drawing.Color.Blue
		Me.Frame46.Location = New System.Drawing.Point(240, 144)
		Me.Frame46.Name = "Frame46"
		Me.Frame46.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame46.Size = New System.Drawing.Size(225, 105)
		Me.Frame46.TabIndex = 146
		Me.Frame46.TabStop = False
		Me.Frame46.Text = "PCS信号"
		Me.Frame46.Visible = False
		'
		'Frame48
		'
		Me.Frame48.BackColor = System.Drawing.SystemColors.Control
		Me.Frame48.Controls.Add(Me.OB_PCSLogicLow)
		Me.Frame48.Controls.Add(Me.OB_PCSLogicHigh)
		Me.Frame48.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame48.Location = New System.Drawing.Point(112, 24)
		Me.Frame48.Name = "Frame48"
		Me.Frame48.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame48.Size = New System.Drawing.Size(97, 73)
		Me.Frame48.TabIndex = 150
		Me.Frame48.TabStop = False
		Me.Frame48.Text = "PCS有效电平"
		'
		'OB_PCSLogicLow
		'
		Me.OB_PCSLogicLow.BackColor = System.Drawing.SystemColors.Control
		Me.OB_PCSLogicLow.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_PCSLogicLow.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_PCSLogicLow.Location = New System.Drawing.Point(8, 16)
		Me.OB_PCSLogicLow.Name = "OB_PCSLogicLow"
		Me.OB_PCSLogicLow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_PCSLogicLow.Size = New System.Drawing.Size(83, 17)
		Me.OB_PCSLogicLow.TabIndex = 152
		Me.OB_PCSLogicLow.TabStop = True
		Me.OB_PCSLogicLow.Text = "低电平有效"
		Me.OB_PCSLogicLow.UseVisualStyleBackColor = False
		'
		'OB_PCSLogicHigh
		'
		Me.OB_PCSLogicHigh.BackColor = System.Drawing.SystemColors.Control
		Me.OB_PCSLogicHigh.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_PCSLogicHigh.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_PCSLogicHigh.Location = New System.Drawing.Point(8, 40)
		Me.OB_PCSLogicHigh.Name = "OB_PCSLogicHigh"
		Me.OB_PCSLogicHigh.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_PCSLogicHigh.Size = New System.Drawing.Size(83, 17)
		Me.OB_PCSLogicHigh.TabIndex = 151
		Me.OB_PCSLogicHigh.TabStop = True
		Me.OB_PCSLogicHigh.Text = "高电平有效"
		Me.OB_PCSLogicHigh.UseVisualStyleBackColor = False
		'
		'Frame47
		'
		Me.Frame47.BackColor = System.Drawing.SystemColors.Control
		Me.Frame47.Controls.Add(Me.OB_PCSenable)
		Me.Frame47.Controls.Add(Me.OB_PCSdisable)
		Me.Frame47.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame47.Location = New System.Drawing.Point(16, 24)
		Me.Frame47.Name = "Frame47"
		Me.Frame47.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame47.Size = New System.Drawing.Size(81, 73)
		Me.Frame47.TabIndex = 147
		Me.Frame47.TabStop = False
		Me.Frame47.Text = "使能"
		'
		'OB_PCSenable
		'
		Me.OB_PCSenable.BackColor = System.Drawing.SystemColors.Control
		Me.OB_PCSenable.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_PCSenable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_PCSenable.Location = New System.Drawing.Point(8, 40)
		Me.OB_PCSenable.Name = "OB_PCSenable"
		Me.OB_PCSenable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_PCSenable.Size = New System.Drawing.Size(65, 17)
		Me.OB_PCSenable.TabIndex = 149
		Me.OB_PCSenable.TabStop = True
		Me.OB_PCSenable.Text = "使能"
		Me.OB_PCSenable.UseVisualStyleBackColor = False
		'
		'OB_PCSdisable
		'
		Me.OB_PCSdisable.BackColor = System.Drawing.SystemColors.Control
		Me.OB_PCSdisable.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_PCSdisable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_PCSdisable.Location = New System.Drawing.Point(8, 16)
		Me.OB_PCSdisable.Name = "OB_PCSdisable"
		Me.OB_PCSdisable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_PCSdisable.Size = New System.Drawing.Size(65, 17)
		Me.OB_PCSdisable.TabIndex = 148
		Me.OB_PCSdisable.TabStop = True
		Me.OB_PCSdisable.Text = "禁止"
		Me.OB_PCSdisable.UseVisualStyleBackColor = False
		'
		'Frame49
		'
		Me.Frame49.BackColor = System.Drawing.SystemColors.Control
		Me.Frame49.Controls.Add(Me.Frame25)
		Me.Frame49.Controls.Add(Me._Frame32_0)
		Me.Frame49.ForeColor = System.Drawing.Color.Blue
		Me.Frame49.Location = New System.Drawing.Point(8, 24)
		Me.Frame49.Name = "Frame49"
		Me.Frame49.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame49.Size = New System.Drawing.Size(217, 105)
		Me.Frame49.TabIndex = 153
		Me.Frame49.TabStop = False
		Me.Frame49.Text = "ALARM信号"
		'
		'Frame25
		'
		Me.Frame25.BackColor = System.Drawing.SystemColors.Control
		Me.Frame25.Controls.Add(Me.OB_ALMLogicLow)
		Me.Frame25.Controls.Add(Me.OB_ALMLogicHigh)
		Me.Frame25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame25.Location = New System.Drawing.Point(104, 24)
		Me.Frame25.Name = "Frame25"
		Me.Frame25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame25.Size = New System.Drawing.Size(105, 73)
		Me.Frame25.TabIndex = 164
		Me.Frame25.TabStop = False
		Me.Frame25.Text = "ALARM有效电平"
		'
		'OB_ALMLogicLow
		'
		Me.OB_ALMLogicLow.BackColor = System.Drawing.SystemColors.Control
		Me.OB_ALMLogicLow.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_ALMLogicLow.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_ALMLogicLow.Location = New System.Drawing.Point(14, 16)
		Me.OB_ALMLogicLow.Name = "OB_ALMLogicLow"
		Me.OB_ALMLogicLow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_ALMLogicLow.Size = New System.Drawing.Size(85, 17)
		Me.OB_ALMLogicLow.TabIndex = 166
		Me.OB_ALMLogicLow.TabStop = True
		Me.OB_ALMLogicLow.Text = "低电平有效"
		Me.OB_ALMLogicLow.UseVisualStyleBackColor = False
		'
		'OB_ALMLogicHigh
		'
		Me.OB_ALMLogicHigh.BackColor = System.Drawing.SystemColors.Control
		Me.OB_ALMLogicHigh.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_ALMLogicHigh.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_ALMLogicHigh.Location = New System.Drawing.Point(14, 40)
		Me.OB_ALMLogicHigh.Name = "OB_ALMLogicHigh"
		Me.OB_ALMLogicHigh.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_ALMLogicHigh.Size = New System.Drawing.Size(85, 17)
		Me.OB_ALMLogicHigh.TabIndex = 165
		Me.OB_ALMLogicHigh.TabStop = True
		Me.OB_ALMLogicHigh.Text = "高电平有效"
		Me.OB_ALMLogicHigh.UseVisualStyleBackColor = False
		'
		'_Frame32_0
		'
		Me._Frame32_0.BackColor = System.Drawing.SystemColors.Control
		Me._Frame32_0.Controls.Add(Me.OB_ALMimdstop)
		Me._Frame32_0.Controls.Add(Me.OB_ALMdecstop)
		Me._Frame32_0.ForeColor = System.Drawing.SystemColors.MenuText
		Me.Frame32.SetIndex(Me._Frame32_0, CType(0, Short))
		Me._Frame32_0.Location = New System.Drawing.Point(8, 24)
		Me._Frame32_0.Name = "_Frame32_0"
		Me._Frame32_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame32_0.Size = New System.Drawing.Size(89, 73)
		Me._Frame32_0.TabIndex = 154
		Me._Frame32_0.TabStop = False
		Me._Frame32_0.Text = "响应方式"
		'
		'OB_ALMimdstop
		'
		Me.OB_ALMimdstop.BackColor = System.Drawing.SystemColors.Control
		Me.OB_ALMimdstop.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_ALMimdstop.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_ALMimdstop.Location = New System.Drawing.Point(8, 16)
		Me.OB_ALMimdstop.Name = "OB_ALMimdstop"
		Me.OB_ALMimdstop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_ALMimdstop.Size = New System.Drawing.Size(73, 17)
		Me.OB_ALMimdstop.TabIndex = 156
		Me.OB_ALMimdstop.TabStop = True
		Me.OB_ALMimdstop.Text = "立即停止"
		Me.OB_ALMimdstop.UseVisualStyleBackColor = False
		'
		'OB_ALMdecstop
		'
		Me.OB_ALMdecstop.BackColor = System.Drawing.SystemColors.Control
		Me.OB_ALMdecstop.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_ALMdecstop.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_ALMdecstop.Location = New System.Drawing.Point(8, 40)
		Me.OB_ALMdecstop.Name = "OB_ALMdecstop"
		Me.OB_ALMdecstop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_ALMdecstop.Size = New System.Drawing.Size(73, 17)
		Me.OB_ALMdecstop.TabIndex = 155
		Me.OB_ALMdecstop.TabStop = True
		Me.OB_ALMdecstop.Text = "减速停止"
		Me.OB_ALMdecstop.UseVisualStyleBackColor = False
		'
		'Frame16
		'
		Me.Frame16.BackColor = System.Drawing.SystemColors.Control
		Me.Frame16.Controls.Add(Me.Frame17)
		Me.Frame16.Controls.Add(Me.Frame18)
		Me.Frame16.ForeColor = System.Drawing.Color.Blue
		Me.Frame16.Location = New System.Drawing.Point(8, 144)
		Me.Frame16.Name = "Frame16"
		Me.Frame16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame16.Size = New System.Drawing.Size(217, 105)
		Me.Frame16.TabIndex = 157
		Me.Frame16.TabStop = False
		Me.Frame16.Text = "INP信号"
		Me.Frame16.Visible = False
		'
		'Frame17
		'
		Me.Frame17.BackColor = System.Drawing.SystemColors.Control
		Me.Frame17.Controls.Add(Me.OB_INPEnable)
		Me.Frame17.Controls.Add(Me.OB_INPDisable)
		Me.Frame17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame17.Location = New System.Drawing.Point(8, 24)
		Me.Frame17.Name = "Frame17"
		Me.Frame17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame17.Size = New System.Drawing.Size(89, 73)
		Me.Frame17.TabIndex = 161
		Me.Frame17.TabStop = False
		Me.Frame17.Text = "INP使能"
		'
		'OB_INPEnable
		'
		Me.OB_INPEnable.BackColor = System.Drawing.SystemColors.Control
		Me.OB_INPEnable.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_INPEnable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_INPEnable.Location = New System.Drawing.Point(8, 40)
		Me.OB_INPEnable.Name = "OB_INPEnable"
		Me.OB_INPEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_INPEnable.Size = New System.Drawing.Size(65, 17)
		Me.OB_INPEnable.TabIndex = 163
		Me.OB_INPEnable.TabStop = True
		Me.OB_INPEnable.Text = "使能"
		Me.OB_INPEnable.UseVisualStyleBackColor = False
		'
		'OB_INPDisable
		'
		Me.OB_INPDisable.BackColor = System.Drawing.SystemColors.Control
		Me.OB_INPDisable.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_INPDisable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_INPDisable.Location = New System.Drawing.Point(8, 16)
		Me.OB_INPDisable.Name = "OB_INPDisable"
		Me.OB_INPDisable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_INPDisable.Size = New System.Drawing.Size(65, 17)
		Me.OB_INPDisable.TabIndex = 162
		Me.OB_INPDisable.TabStop = True
		Me.OB_INPDisable.Text = "禁止"
		Me.OB_INPDisable.UseVisualStyleBackColor = False
		'
		'Frame18
		'
		Me.Frame18.BackColor = System.Drawing.SystemColors.Control
		Me.Frame18.Controls.Add(Me.OB_INPLogicLow)
		Me.Frame18.Controls.Add(Me.OB_INPLogicHigh)
		Me.Frame18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame18.Location = New System.Drawing.Point(104, 24)
		Me.Frame18.Name = "Frame18"
		Me.Frame18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame18.Size = New System.Drawing.Size(105, 73)
		Me.Frame18.TabIndex = 158
		Me.Frame18.TabStop = False
		Me.Frame18.Text = "INP有效电平"
		'
		'OB_INPLogicLow
		'
		Me.OB_INPLogicLow.BackColor = System.Drawing.SystemColors.Control
		Me.OB_INPLogicLow.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_INPLogicLow.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_INPLogicLow.Location = New System.Drawing.Point(14, 16)
		Me.OB_INPLogicLow.Name = "OB_INPLogicLow"
		Me.OB_INPLogicLow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_INPLogicLow.Size = New System.Drawing.Size(83, 17)
		Me.OB_INPLogicLow.TabIndex = 160
		Me.OB_INPLogicLow.TabStop = True
		Me.OB_INPLogicLow.Text = "低电平有效"
		Me.OB_INPLogicLow.UseVisualStyleBackColor = False
		'
		'OB_INPLogicHigh
		'
		Me.OB_INPLogicHigh.BackColor = System.Drawing.SystemColors.Control
		Me.OB_INPLogicHigh.Cursor = System.Windows.Forms.Cursors.Default
		Me.OB_INPLogicHigh.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OB_INPLogicHigh.Location = New System.Drawing.Point(14, 40)
		Me.OB_INPLogicHigh.Name = "OB_INPLogicHigh"
		Me.OB_INPLogicHigh.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OB_INPLogicHigh.Size = New System.Drawing.Size(83, 17)
		Me.OB_INPLogicHigh.TabIndex = 159
		Me.OB_INPLogicHigh.TabStop = True
		Me.OB_INPLogicHigh.Text = "高电平有效"
		Me.OB_INPLogicHigh.UseVisualStyleBackColor = False
		'
		'ParaForm
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(514, 441)
		Me.Controls.Add(Me.Frame13)
		Me.Controls.Add(Me.Frame12)
		Me.Controls.Add(Me.SSTab1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(4, 23)
		Me.MaximizeBox = False
		Me.Name = "ParaForm"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "参数设置"
		Me.Frame13.ResumeLayout(False)
		Me.Frame12.ResumeLayout(False)
		Me.SSTab1.ResumeLayout(False)
		Me._SSTab1_TabPage0.ResumeLayout(False)
		Me.Frame5.ResumeLayout(False)
		Me.Frame5.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		CType(Me.Picture2, System.ComponentModel.ISupportInitialize).EndInit()
		Me._SSTab1_TabPage1.ResumeLayout(False)
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame4.ResumeLayout(False)
		Me._Frame9_1.ResumeLayout(False)
		Me.Frame8.ResumeLayout(False)
		Me.Frame42.ResumeLayout(False)
		Me.Frame42.PerformLayout()
		Me._SSTab1_TabPage2.ResumeLayout(False)
		Me.Frame15.ResumeLayout(False)
		Me.Frame24.ResumeLayout(False)
		Me.Frame14.ResumeLayout(False)
		Me.Frame6.ResumeLayout(False)
		Me._Frame9_0.ResumeLayout(False)
		Me.Frame10.ResumeLayout(False)
		Me._Frame9_2.ResumeLayout(False)
		Me.Frame11.ResumeLayout(False)
		Me.Frame7.ResumeLayout(False)
		Me._SSTab1_TabPage3.ResumeLayout(False)
		Me.Frame19.ResumeLayout(False)
		Me._Frame32_1.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.Frame20.ResumeLayout(False)
		Me.Frame20.PerformLayout()
		Me.Frame28.ResumeLayout(False)
		Me._Frame34_1.ResumeLayout(False)
		Me.Frame27.ResumeLayout(False)
		Me.Frame35.ResumeLayout(False)
		Me._Frame34_0.ResumeLayout(False)
		Me.Frame26.ResumeLayout(False)
		Me.Frame31.ResumeLayout(False)
		Me.Frame30.ResumeLayout(False)
		Me.Frame21.ResumeLayout(False)
		Me.Frame38.ResumeLayout(False)
		Me.Frame44.ResumeLayout(False)
		Me.Frame39.ResumeLayout(False)
		Me.Frame22.ResumeLayout(False)
		Me.Frame41.ResumeLayout(False)
		Me.Frame43.ResumeLayout(False)
		Me._SSTab1_TabPage4.ResumeLayout(False)
		Me.Frame37.ResumeLayout(False)
		Me.Frame37.PerformLayout()
		Me.Frame40.ResumeLayout(False)
		Me.Frame36.ResumeLayout(False)
		Me.Frame29.ResumeLayout(False)
		Me.Frame45.ResumeLayout(False)
		Me.Frame33.ResumeLayout(False)
		Me.Frame46.ResumeLayout(False)
		Me.Frame48.ResumeLayout(False)
		Me.Frame47.ResumeLayout(False)
		Me.Frame49.ResumeLayout(False)
		Me.Frame25.ResumeLayout(False)
		Me._Frame32_0.ResumeLayout(False)
		Me.Frame16.ResumeLayout(False)
		Me.Frame17.ResumeLayout(False)
		Me.Frame18.ResumeLayout(False)
		CType(Me.ChB_SaveHParaAxis, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Frame32, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Frame34, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Frame9, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.OB_LoadHParaAxis, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.OB_PulseMode, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.OB_SNLDisable, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.OB_SNLEnable, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.OptionLatchALL, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.OptionSDMode, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Shape1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
