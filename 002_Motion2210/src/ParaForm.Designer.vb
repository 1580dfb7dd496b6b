Option Strict Off
Option Explicit On
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParaForm
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナ で生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Windows フォーム Designer で必要
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents _ChB_SaveHParaAxis_3 As System.Windows.Forms.CheckBox
    Public WithEvents _ChB_SaveHParaAxis_2 As System.Windows.Forms.CheckBox
    Public WithEvents _ChB_SaveHParaAxis_1 As System.Windows.Forms.CheckBox
    Public WithEvents _ChB_SaveHParaAxis_0 As System.Windows.Forms.CheckBox
    Public WithEvents CB_SaveHardPara As System.Windows.Forms.Button
    Public WithEvents Frame13 As System.Windows.Forms.GroupBox
    Public WithEvents _OB_LoadHParaAxis_3 As System.Windows.Forms.RadioButton
    Public WithEvents _OB_LoadHParaAxis_2 As System.Windows.Forms.RadioButton
    Public WithEvents _OB_LoadHParaAxis_1 As System.Windows.Forms.RadioButton
    Public WithEvents _OB_LoadHParaAxis_0 As System.Windows.Forms.RadioButton
    Public WithEvents CB_LoadHardPara As System.Windows.Forms.Button
    Public WithEvents Frame12 As System.Windows.Forms.GroupBox
    Public WithEvents Frame23 As System.Windows.Forms.GroupBox
    Public WithEvents OB_PlslogicLow As System.Windows.Forms.RadioButton
    Public WithEvents OB_PlslogicHigh As System.Windows.Forms.RadioButton
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents OB_PlsmodePlsDir As System.Windows.Forms.RadioButton
    Public WithEvents OB_PlsmodeCWCCW As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents _OB_PulseMode_7 As System.Windows.Forms.RadioButton
    Public WithEvents _OB_PulseMode_6 As System.Windows.Forms.RadioButton
    Public WithEvents _OB_PulseMode_0 As System.Windows.Forms.RadioButton
    Public WithEvents _OB_PulseMode_1 As System.Windows.Forms.RadioButton
    Public WithEvents _OB_PulseMode_2 As System.Windows.Forms.RadioButton
    Public WithEvents _OB_PulseMode_3 As System.Windows.Forms.RadioButton
    Public WithEvents _OB_PulseMode_4 As System.Windows.Forms.RadioButton
    Public WithEvents _OB_PulseMode_5 As System.Windows.Forms.RadioButton
    Public WithEvents Picture2 As System.Windows.Forms.PictureBox
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents Line2 As System.Windows.Forms.Label
    Public WithEvents Line3 As System.Windows.Forms.Label
    Public WithEvents _Shape1_4 As System.Windows.Forms.Label
    Public WithEvents _Shape1_5 As System.Windows.Forms.Label
    Public WithEvents _Shape1_6 As System.Windows.Forms.Label
    Public WithEvents _Shape1_1 As System.Windows.Forms.Label
    Public WithEvents _Shape1_0 As System.Windows.Forms.Label
    Public WithEvents _Shape1_3 As System.Windows.Forms.Label
    Public WithEvents _Shape1_2 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Picture1 As System.Windows.Forms.PictureBox
    Public WithEvents OptionSMCHomeLowV As System.Windows.Forms.RadioButton
    Public WithEvents OptionSMCHomeHighV As System.Windows.Forms.RadioButton
    Public WithEvents _Frame9_1 As System.Windows.Forms.GroupBox
    Public WithEvents OB_HomeLogicLow As System.Windows.Forms.RadioButton
    Public WithEvents OB_HomeLogicHigh As System.Windows.Forms.RadioButton
    Public WithEvents Frame8 As System.Windows.Forms.GroupBox
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents OptionSMChomeOnly As System.Windows.Forms.RadioButton
    Public WithEvents OptionSMChomeEZ As System.Windows.Forms.RadioButton
    Public WithEvents TextSMCEzNum As System.Windows.Forms.TextBox
    Public WithEvents _Label11_1 As System.Windows.Forms.Label
    Public WithEvents Frame42 As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents OB_ALMDisable As System.Windows.Forms.RadioButton
    Public WithEvents OB_ALMEnable As System.Windows.Forms.RadioButton
    Public WithEvents Frame24 As System.Windows.Forms.GroupBox
    Public WithEvents Frame15 As System.Windows.Forms.GroupBox
    Public WithEvents OB_IptmodeCWCCW As System.Windows.Forms.RadioButton
    Public WithEvents OB_IptmodeAB4 As System.Windows.Forms.RadioButton
    Public WithEvents OB_IptmodeAB2 As System.Windows.Forms.RadioButton
    Public WithEvents OB_IptmodeAB1 As System.Windows.Forms.RadioButton
    Public WithEvents Frame14 As System.Windows.Forms.GroupBox
    Public WithEvents OB_EZEnable As System.Windows.Forms.RadioButton
    Public WithEvents OB_EZDisable As System.Windows.Forms.RadioButton
    Public WithEvents _Frame9_0 As System.Windows.Forms.GroupBox
    Public WithEvents OB_EZLogicLow As System.Windows.Forms.RadioButton
    Public WithEvents OB_EZLogicHigh As System.Windows.Forms.RadioButton
    Public WithEvents Frame10 As System.Windows.Forms.GroupBox
    Public WithEvents Frame6 As System.Windows.Forms.GroupBox
    Public WithEvents _OptionLatchALL_1 As System.Windows.Forms.RadioButton
    Public WithEvents _OptionLatchALL_0 As System.Windows.Forms.RadioButton
    Public WithEvents Frame11 As System.Windows.Forms.GroupBox
    Public WithEvents OB_LTCLogicHigh As System.Windows.Forms.RadioButton
    Public WithEvents OB_LTCLogicLow As System.Windows.Forms.RadioButton
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Public WithEvents _Frame9_2 As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents OB_HPLEmgStop As System.Windows.Forms.RadioButton
    Public WithEvents OB_HPLDecStop As System.Windows.Forms.RadioButton
    Public WithEvents _Frame32_1 As System.Windows.Forms.GroupBox
    Public WithEvents OB_HPLLogLow As System.Windows.Forms.RadioButton
    Public WithEvents OB_HPLLogHigh As System.Windows.Forms.RadioButton
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents Frame19 As System.Windows.Forms.GroupBox
    Public WithEvents OB_SoftLimitEmgStop As System.Windows.Forms.RadioButton
    Public WithEvents OB_SoftLimitDecStop As System.Windows.Forms.RadioButton
    Public WithEvents Frame28 As System.Windows.Forms.GroupBox
    Public WithEvents T_SNLPos As System.Windows.Forms.TextBox
    Public WithEvents T_SPLPos As System.Windows.Forms.TextBox
    Public WithEvents OB_SoftLimitEnable As System.Windows.Forms.RadioButton
    Public WithEvents OB_SoftLimitDisable As System.Windows.Forms.RadioButton
    Public WithEvents _Frame34_1 As System.Windows.Forms.GroupBox
    Public WithEvents OB_SNLEncCounter As System.Windows.Forms.RadioButton
    Public WithEvents OB_SNLComCounter As System.Windows.Forms.RadioButton
    Public WithEvents Frame35 As System.Windows.Forms.GroupBox
    Public WithEvents _OB_SNLDisable_0 As System.Windows.Forms.RadioButton
    Public WithEvents _OB_SNLEnable_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Frame34_0 As System.Windows.Forms.GroupBox
    Public WithEvents Frame27 As System.Windows.Forms.GroupBox
    Public WithEvents OB_SPLEncCounter As System.Windows.Forms.RadioButton
    Public WithEvents OB_SPLComCounter As System.Windows.Forms.RadioButton
    Public WithEvents Frame31 As System.Windows.Forms.GroupBox
    Public WithEvents OB_SPLDisable As System.Windows.Forms.RadioButton
    Public WithEvents OB_SPLEnable As System.Windows.Forms.RadioButton
    Public WithEvents Frame30 As System.Windows.Forms.GroupBox
    Public WithEvents Frame26 As System.Windows.Forms.GroupBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Frame20 As System.Windows.Forms.GroupBox
    Public WithEvents OptionEMGEnable As System.Windows.Forms.RadioButton
    Public WithEvents OptionEMGDisable As System.Windows.Forms.RadioButton
    Public WithEvents Frame38 As System.Windows.Forms.GroupBox
    Public WithEvents OptionEmgLogicLow As System.Windows.Forms.RadioButton
    Public WithEvents OptionEmgLogicHigh As System.Windows.Forms.RadioButton
    Public WithEvents Frame44 As System.Windows.Forms.GroupBox
    Public WithEvents Frame21 As System.Windows.Forms.GroupBox
    Public WithEvents OptionSDdisable As System.Windows.Forms.RadioButton
    Public WithEvents OptionSDenable As System.Windows.Forms.RadioButton
    Public WithEvents Frame22 As System.Windows.Forms.GroupBox
    Public WithEvents OptionSDlogicHigh As System.Windows.Forms.RadioButton
    Public WithEvents OptionSDlogicLow As System.Windows.Forms.RadioButton
    Public WithEvents Frame41 As System.Windows.Forms.GroupBox
    Public WithEvents _OptionSDMode_0 As System.Windows.Forms.RadioButton
    Public WithEvents _OptionSDMode_1 As System.Windows.Forms.RadioButton
    Public WithEvents _OptionSDMode_2 As System.Windows.Forms.RadioButton
    Public WithEvents _OptionSDMode_3 As System.Windows.Forms.RadioButton
    Public WithEvents Frame43 As System.Windows.Forms.GroupBox
    Public WithEvents Frame39 As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents T_ExDriveVel As System.Windows.Forms.TextBox
    Public WithEvents T_HWheelLength As System.Windows.Forms.TextBox
    Public WithEvents OB_EXOutMode2 As System.Windows.Forms.RadioButton
    Public WithEvents OB_EXOutMode1 As System.Windows.Forms.RadioButton
    Public WithEvents OB_EXOutMode0 As System.Windows.Forms.RadioButton
    Public WithEvents Frame40 As System.Windows.Forms.GroupBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame37 As System.Windows.Forms.GroupBox
    Public WithEvents OB_EXJOG As System.Windows.Forms.RadioButton
    Public WithEvents OB_EXHWheel As System.Windows.Forms.RadioButton
    Public WithEvents OB_EXDisable As System.Windows.Forms.RadioButton
    Public WithEvents Frame36 As System.Windows.Forms.GroupBox
    Public WithEvents OB_ERCLogicLow As System.Windows.Forms.RadioButton
    Public WithEvents OB_ERCLogicHigh As System.Windows.Forms.RadioButton
    Public WithEvents Frame45 As System.Windows.Forms.GroupBox
    Public WithEvents OB_ERCenable As System.Windows.Forms.RadioButton
    Public WithEvents OB_ERCdisable As System.Windows.Forms.RadioButton
    Public WithEvents Frame33 As System.Windows.Forms.GroupBox
    Public WithEvents Frame29 As System.Windows.Forms.GroupBox
    Public WithEvents OB_PCSLogicLow As System.Windows.Forms.RadioButton
    Public WithEvents OB_PCSLogicHigh As System.Windows.Forms.RadioButton
    Public WithEvents Frame48 As System.Windows.Forms.GroupBox
    Public WithEvents OB_PCSenable As System.Windows.Forms.RadioButton
    Public WithEvents OB_PCSdisable As System.Windows.Forms.RadioButton
    Public WithEvents Frame47 As System.Windows.Forms.GroupBox
    Public WithEvents Frame46 As System.Windows.Forms.GroupBox
    Public WithEvents OB_ALMLogicLow As System.Windows.Forms.RadioButton
    Public WithEvents OB_ALMLogicHigh As System.Windows.Forms.RadioButton
    Public WithEvents Frame25 As System.Windows.Forms.GroupBox
    Public WithEvents OB_ALMimdstop As System.Windows.Forms.RadioButton
    Public WithEvents OB_ALMdecstop As System.Windows.Forms.RadioButton
    Public WithEvents _Frame32_0 As System.Windows.Forms.GroupBox
    Public WithEvents Frame49 As System.Windows.Forms.GroupBox
    Public WithEvents OB_INPEnable As System.Windows.Forms.RadioButton
    Public WithEvents OB_INPDisable As System.Windows.Forms.RadioButton
    Public WithEvents Frame17 As System.Windows.Forms.GroupBox
    Public WithEvents OB_INPLogicLow As System.Windows.Forms.RadioButton
    Public WithEvents OB_INPLogicHigh As System.Windows.Forms.RadioButton
    Public WithEvents Frame18 As System.Windows.Forms.GroupBox
    Public WithEvents Frame16 As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents ChB_SaveHParaAxis As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents Frame32 As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
    Public WithEvents Frame34 As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
    Public WithEvents Frame9 As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
    Public WithEvents Label11 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents OB_LoadHParaAxis As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents OB_PulseMode As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents OB_SNLDisable As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents OB_SNLEnable As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents OptionLatchALL As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents OptionSDMode As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents Shape1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
#End Region
End Class
