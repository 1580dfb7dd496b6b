Option Strict Off
Option Explicit On
Partial Class IoFormControl
	Inherits System.Windows.Forms.Form
	Public WithEvents _S_OutputNo_11 As System.Windows.Forms.Label
	Public WithEvents _S_OutputNo_0 As System.Windows.Forms.Label
	Public WithEvents _S_OutputNo_3 As System.Windows.Forms.Label
	Public WithEvents _S_OutputNo_19 As System.Windows.Forms.Label
	Public WithEvents _S_OutputNo_18 As System.Windows.Forms.Label
	Public WithEvents _S_OutputNo_17 As System.Windows.Forms.Label
	Public WithEvents _S_OutputNo_16 As System.Windows.Forms.Label
	Public WithEvents _S_OutputNo_15 As System.Windows.Forms.Label
	Public WithEvents _S_OutputNo_14 As System.Windows.Forms.Label
	Public WithEvents _S_OutputNo_13 As System.Windows.Forms.Label
	Public WithEvents _S_OutputNo_12 As System.Windows.Forms.Label
	Public WithEvents _S_OutputNo_7 As System.Windows.Forms.Label
	Public WithEvents _S_OutputNo_6 As System.Windows.Forms.Label
	Public WithEvents _S_OutputNo_5 As System.Windows.Forms.Label
	Public WithEvents _S_OutputNo_4 As System.Windows.Forms.Label
	Public WithEvents _S_OutputNo_2 As System.Windows.Forms.Label
	Public WithEvents _S_OutputNo_1 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents CB_OutNo As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents Command_CMP As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents Command_SEVON As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label2 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents S_ALM As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents S_ERC As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents S_EXPM As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents S_EXPP As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents S_INDEX As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents S_INP As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents S_InputNo As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents S_LTC As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents S_NEL As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents S_ORG As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents S_OutputNo As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents S_PEL As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents S_RDY As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents S_SD As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents S_SEVON As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents S_cmp As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents TextOption As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents TextRenv2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
End Class
