<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class MotionForm
	Inherits System.Windows.Forms.Form
#Region "Windows 窗體設計工具產生的程式碼 "
	''' <summary>
	''' The debugger steps over this designer code instead of stopping in it.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		' The base Form must be constructed before InitializeComponent adds controls to it.
		MyBase.New()
		'此為 Windows 窗體設計工具所需的呼叫。
		InitializeComponent()
	End Sub
	'Form 覆寫 Dispose 以清除元件清單。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True only on an explicit Dispose call. On the finalizer path, other managed
		' objects may already be gone and must not be touched.
		If Disposing Then
			' The container may never have been created, so it is checked before use.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call runs whether Disposing is True or False, so the form's own resources are
		' released on both paths.
		MyBase.Dispose(Disposing)
	End Sub
	'為 Windows Form 設計工具的必要項
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents _TextPclEncoder_0 As System.Windows.Forms.TextBox
	Public WithEvents CommandCloseTimer As System.Windows.Forms.Button
	''' <summary>
	''' Like the other option pairs, these two scale buttons must share one parent to stay mutually
	''' exclusive.
	''' </summary>
	Public WithEvents _OptionScale_0 As System.Windows.Forms.RadioButton
	Public WithEvents _OptionScale_1 As System.Windows.Forms.RadioButton
	Public WithEvents Frame11 As System.Windows.Forms.GroupBox
	Public WithEvents CommandCstop As System.Windows.Forms.Button
	Public WithEvents CommandCstart As System.Windows.Forms.Button
	Public WithEvents _TextPclEncoder_3 As System.Windows.Forms.TextBox
	Public WithEvents _TextPclEncoder_2 As System.Windows.Forms.TextBox
	Public WithEvents _TextPclEncoder_1 As System.Windows.Forms.TextBox
	Public WithEvents CommandCycleMove As System.Windows.Forms.Button
	Public WithEvents commandIntP45 As System.Windows.Forms.Button
	Public WithEvents OB_EncCounter As System.Windows.Forms.RadioButton
	Public WithEvents OB_ComCounter As System.Windows.Forms.RadioButton
	Public WithEvents Frame10 As System.Windows.Forms.GroupBox
	Public WithEvents CB_LoadMotPara As System.Windows.Forms.Button
	Public WithEvents CB_SaveMotPara As System.Windows.Forms.Button
	Public WithEvents T_Tsacc As System.Windows.Forms.TextBox
	Public WithEvents T_Tacc As System.Windows.Forms.TextBox
#End Region
	
	''' <summary>
	''' Upper bound 3 gives four elements, indexes 0 to 3, one per axis of the four-axis card. Short
	''' limits each entry to -32768 to 32767.
	''' </summary>
	Dim pAxis(3) As Short
	''' <summary>
	''' Also four elements, 0 to 3. Integer is 32-bit, so each entry holds -2147483648 to 2147483647
	''' and overflows past that range.
	''' </summary>
	Dim pDist(3) As Integer
	
End Class
