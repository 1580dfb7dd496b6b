Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Class MotionForm
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents OB_EmgStop As System.Windows.Forms.RadioButton
	Public WithEvents OB_DecelStop As System.Windows.Forms.RadioButton
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents OB_ContraPosMove As System.Windows.Forms.RadioButton
	Public WithEvents OB_RealPosMotion As System.Windows.Forms.RadioButton
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents OB_ArcInte As System.Windows.Forms.RadioButton
	Public WithEvents OB_LinearInte As System.Windows.Forms.RadioButton
	Public WithEvents OB_FixedMove As System.Windows.Forms.RadioButton
	Public WithEvents OB_ContiMove As System.Windows.Forms.RadioButton
	Public WithEvents OB_HomeMove As System.Windows.Forms.RadioButton
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents _ChB_MotionAxis_3 As System.Windows.Forms.CheckBox
	Public WithEvents _ChB_MotionAxis_2 As System.Windows.Forms.CheckBox
	Public WithEvents _ChB_MotionAxis_1 As System.Windows.Forms.CheckBox
	Public WithEvents _ChB_MotionAxis_0 As System.Windows.Forms.CheckBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents LabelPrebuf As System.Windows.Forms.Label
	Public WithEvents LabelScale As System.Windows.Forms.Label
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents LabelPrereg As System.Windows.Forms.Label
	Public WithEvents ChB_MotionAxis As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents CoB_DirAxis As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents OptionScale As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents T_ArcCenter As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents T_ArcEndPos As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents T_EndPosAxis As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents T_MaxVelAxis As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents T_PosAxis As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents T_SpeedAxis As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents T_StrVelAxis As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents T_TaccAxis As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents T_TsaccAxis As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents TextPclEncoder As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
#End Region 
End Class
