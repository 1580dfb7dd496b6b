<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class IoFormControl
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'Windows 窗体设计器所必需的调用。
        InitializeComponent()
    End Sub
    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CommandWop As System.Windows.Forms.Button
    Friend WithEvents _TextOption_2 As System.Windows.Forms.TextBox
    Friend WithEvents _TextRenv2_1 As System.Windows.Forms.TextBox
    Friend WithEvents _TextRenv2_0 As System.Windows.Forms.TextBox
    Friend WithEvents _TextOption_1 As System.Windows.Forms.TextBox
    Friend WithEvents _TextOption_0 As System.Windows.Forms.TextBox
    Friend WithEvents TextSetOut As System.Windows.Forms.TextBox
    Friend WithEvents CmdOFF As System.Windows.Forms.Button
    Friend WithEvents CommandOn As System.Windows.Forms.Button
    Friend WithEvents CommandInOutport As System.Windows.Forms.Button
    Friend WithEvents Frame5 As System.Windows.Forms.GroupBox
    Friend WithEvents _Command_CMP_1 As System.Windows.Forms.Button
    Friend WithEvents _Command_CMP_0 As System.Windows.Forms.Button
    Friend WithEvents _Command_SEVON_1 As System.Windows.Forms.Button
    Friend WithEvents _Command_SEVON_0 As System.Windows.Forms.Button
    Friend WithEvents CommandERC As System.Windows.Forms.Button
    Friend WithEvents _S_ALM_3 As System.Windows.Forms.Label
    Friend WithEvents _S_ALM_2 As System.Windows.Forms.Label
    Friend WithEvents _S_ALM_1 As System.Windows.Forms.Label
    Friend WithEvents _S_INP_3 As System.Windows.Forms.Label
    Friend WithEvents _S_INP_2 As System.Windows.Forms.Label
    Friend WithEvents _S_INP_1 As System.Windows.Forms.Label
    Friend WithEvents _S_EXPM_3 As System.Windows.Forms.Label
    Friend WithEvents _S_EXPM_2 As System.Windows.Forms.Label
    Friend WithEvents _S_EXPM_1 As System.Windows.Forms.Label
    Friend WithEvents _S_EXPP_3 As System.Windows.Forms.Label
    Friend WithEvents _S_EXPP_2 As System.Windows.Forms.Label
    Friend WithEvents _S_EXPP_1 As System.Windows.Forms.Label
    Friend WithEvents _S_ORG_3 As System.Windows.Forms.Label
    Friend WithEvents _S_ORG_2 As System.Windows.Forms.Label
    Friend WithEvents _S_ORG_1 As System.Windows.Forms.Label
    Friend WithEvents _S_INDEX_3 As System.Windows.Forms.Label
    Friend WithEvents _S_INDEX_2 As System.Windows.Forms.Label
    Friend WithEvents _S_INDEX_1 As System.Windows.Forms.Label
    Friend WithEvents _S_NEL_3 As System.Windows.Forms.Label
    Friend WithEvents _S_NEL_2 As System.Windows.Forms.Label
    Friend WithEvents _S_NEL_1 As System.Windows.Forms.Label
    Friend WithEvents _S_RDY_3 As System.Windows.Forms.Label
    Friend WithEvents _S_RDY_2 As System.Windows.Forms.Label
    Friend WithEvents _S_RDY_1 As System.Windows.Forms.Label
    Friend WithEvents _S_PEL_3 As System.Windows.Forms.Label
    Friend WithEvents _S_PEL_2 As System.Windows.Forms.Label
    Friend WithEvents _S_PEL_1 As System.Windows.Forms.Label
    Friend WithEvents _S_LTC_3 As System.Windows.Forms.Label
    Friend WithEvents _S_LTC_2 As System.Windows.Forms.Label
    Friend WithEvents _S_LTC_1 As System.Windows.Forms.Label
    Friend WithEvents _S_SD_1 As System.Windows.Forms.Label
    Friend WithEvents _S_SD_2 As System.Windows.Forms.Label
    Friend WithEvents _S_SD_3 As System.Windows.Forms.Label
    Friend WithEvents _S_SEVON_0 As System.Windows.Forms.Label
    Friend WithEvents _S_ERC_0 As System.Windows.Forms.Label
    Friend WithEvents _S_SD_0 As System.Windows.Forms.Label
    Friend WithEvents _Label1_17 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents _S_ERC_3 As System.Windows.Forms.Label
    Friend WithEvents _S_ERC_2 As System.Windows.Forms.Label
    Friend WithEvents _S_ERC_1 As System.Windows.Forms.Label
    Friend WithEvents _Label1_11 As System.Windows.Forms.Label
    Friend WithEvents _S_SEVON_3 As System.Windows.Forms.Label
    Friend WithEvents _S_SEVON_2 As System.Windows.Forms.Label
    Friend WithEvents _S_SEVON_1 As System.Windows.Forms.Label
    Friend WithEvents _Label1_10 As System.Windows.Forms.Label
    Friend WithEvents _S_PEL_0 As System.Windows.Forms.Label
    Friend WithEvents _Label1_13 As System.Windows.Forms.Label
    Friend WithEvents _Label1_1 As System.Windows.Forms.Label
    Friend WithEvents _Label1_2 As System.Windows.Forms.Label
    Friend WithEvents _Label1_3 As System.Windows.Forms.Label
    Friend WithEvents _Label1_4 As System.Windows.Forms.Label
    Friend WithEvents _Label1_5 As System.Windows.Forms.Label
    Friend WithEvents _Label1_6 As System.Windows.Forms.Label
    Friend WithEvents _Label1_7 As System.Windows.Forms.Label
    Friend WithEvents _Label1_8 As System.Windows.Forms.Label
    Friend WithEvents _Label1_9 As System.Windows.Forms.Label
    Friend WithEvents _Label1_12 As System.Windows.Forms.Label
    Friend WithEvents _Label1_14 As System.Windows.Forms.Label
    Friend WithEvents _Label1_15 As System.Windows.Forms.Label
    Friend WithEvents _Label1_16 As System.Windows.Forms.Label
    Friend WithEvents _S_cmp_0 As System.Windows.Forms.Label
    Friend WithEvents _S_cmp_1 As System.Windows.Forms.Label
    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  不要
    '使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me._Label1_0 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me._Label1_2 = New System.Windows.Forms.Label
        Me._Label1_3 = New System.Windows.Forms.Label
        Me._Label1_4 = New System.Windows.Forms.Label
        Me._Label1_5 = New System.Windows.Forms.Label
        Me._Label1_6 = New System.Windows.Forms.Label
        Me._Label1_7 = New System.Windows.Forms.Label
        Me._Label1_8 = New System.Windows.Forms.Label
        Me._Label1_9 = New System.Windows.Forms.Label
        Me._Label1_10 = New System.Windows.Forms.Label
        Me._Label1_11 = New System.Windows.Forms.Label
        Me._Label1_12 = New System.Windows.Forms.Label
        Me._Label1_13 = New System.Windows.Forms.Label
        Me._Label1_14 = New System.Windows.Forms.Label
        Me._Label1_15 = New System.Windows.Forms.Label
        Me._Label1_16 = New System.Windows.Forms.Label
        Me._Label1_17 = New System.Windows.Forms.Label
        Me._S_ALM_0 = New System.Windows.Forms.Label
        Me._S_PEL_0 = New System.Windows.Forms.Label
        Me._S_NEL_0 = New System.Windows.Forms.Label
        Me._S_ORG_0 = New System.Windows.Forms.Label
        Me._S_ERC_0 = New System.Windows.Forms.Label
        Me._S_EXPP_0 = New System.Windows.Forms.Label
        Me._S_EXPM_0 = New System.Windows.Forms.Label
        Me._S_SD_0 = New System.Windows.Forms.Label
        Me._S_INP_0 = New System.Windows.Forms.Label
        Me._S_INDEX_0 = New System.Windows.Forms.Label
        Me._S_RDY_0 = New System.Windows.Forms.Label
        Me._S_SEVON_0 = New System.Windows.Forms.Label
        Me._S_cmp_0 = New System.Windows.Forms.Label
        Me._S_LTC_0 = New System.Windows.Forms.Label
        Me._S_ALM_1 = New System.Windows.Forms.Label
        Me._S_PEL_1 = New System.Windows.Forms.Label
        Me._S_NEL_1 = New System.Windows.Forms.Label
        Me._S_ORG_1 = New System.Windows.Forms.Label
        Me._S_ERC_1 = New System.Windows.Forms.Label
        Me._S_EXPP_1 = New System.Windows.Forms.Label
        Me._S_EXPM_1 = New System.Windows.Forms.Label
        Me._S_SD_1 = New System.Windows.Forms.Label
        Me._S_INP_1 = New System.Windows.Forms.Label
        Me._S_INDEX_1 = New System.Windows.Forms.Label
        Me._S_RDY_1 = New System.Windows.Forms.Label
        Me._S_SEVON_1 = New System.Windows.Forms.Label
        Me._S_cmp_1 = New System.Windows.Forms.Label
        Me._S_LTC_1 = New System.Windows.Forms.Label
        Me._S_ALM_2 = New System.Windows.Forms.Label
        Me._S_PEL_2 = New System.Windows.Forms.Label
        Me._S_NEL_2 = New System.Windows.Forms.Label
        Me._S_ORG_2 = New System.Windows.Forms.Label
        Me._S_ERC_2 = New System.Windows.Forms.Label
        Me._S_EXPP_2 = New System.Windows.Forms.Label
        Me._S_EXPM_2 = New System.Windows.Forms.Label
        Me._S_SD_2 = New System.Windows.Forms.Label
        Me._S_INP_2 = New System.Windows.Forms.Label
        Me._S_INDEX_2 = New System.Windows.Forms.Label
        Me._S_RDY_2 = New System.Windows.Forms.Label
        Me._S_SEVON_2 = New System.Windows.Forms.Label
        Me._S_cmp_2 = New System.Windows.Forms.Label
        Me._S_LTC_2 = New System.Windows.Forms.Label
        Me._S_ALM_3 = New System.Windows.Forms.Label
        Me._S_PEL_3 = New System.Windows.Forms.Label
        Me._S_NEL_3 = New System.Windows.Forms.Label
        Me._S_ORG_3 = New System.Windows.Forms.Label
        Me._S_ERC_3 = New System.Windows.Forms.Label
        Me._S_EXPP_3 = New System.Windows.Forms.Label
        Me._S_EXPM_3 = New System.Windows.Forms.Label
        Me._S_SD_3 = New System.Windows.Forms.Label
        Me._S_INP_3 = New System.Windows.Forms.Label
        Me._S_INDEX_3 = New System.Windows.Forms.Label
        Me._S_RDY_3 = New System.Windows.Forms.Label
        Me._S_SEVON_3 = New System.Windows.Forms.Label
        Me._S_cmp_3 = New System.Windows.Forms.Label
        Me._S_LTC_3 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me._TextOption_0 = New System.Windows.Forms.TextBox
        Me._TextRenv2_0 = New System.Windows.Forms.TextBox
        Me._TextOption_1 = New System.Windows.Forms.TextBox
        Me._TextRenv2_1 = New System.Windows.Forms.TextBox
        Me.Frame4 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.S_CSD = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.S_CSTA = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.S_CSTP = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.S_CEMG = New System.Windows.Forms.Label
        Me.Shape1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Shape2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Shape4 = New System.Windows.Forms.Label
        Me.Shape5 = New System.Windows.Forms.Label
        Me.Shape6 = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me._Label2_0 = New System.Windows.Forms.Label
        Me._S_InputNo_0 = New System.Windows.Forms.Label
        Me._Label2_1 = New System.Windows.Forms.Label
        Me._S_InputNo_1 = New System.Windows.Forms.Label
        Me._Label2_2 = New System.Windows.Forms.Label
        Me._S_InputNo_2 = New System.Windows.Forms.Label
        Me._Label2_3 = New System.Windows.Forms.Label
        Me._S_InputNo_3 = New System.Windows.Forms.Label
        Me._Label2_4 = New System.Windows.Forms.Label
        Me._S_InputNo_4 = New System.Windows.Forms.Label
        Me._Label2_5 = New System.Windows.Forms.Label
        Me._S_InputNo_5 = New System.Windows.Forms.Label
        Me._Label2_6 = New System.Windows.Forms.Label
        Me._S_InputNo_6 = New System.Windows.Forms.Label
        Me._Label2_7 = New System.Windows.Forms.Label
        Me._S_InputNo_7 = New System.Windows.Forms.Label
        Me._Label2_8 = New System.Windows.Forms.Label
        Me._S_InputNo_8 = New System.Windows.Forms.Label
        Me._Label2_9 = New System.Windows.Forms.Label
        Me._S_InputNo_9 = New System.Windows.Forms.Label
        Me._Label2_10 = New System.Windows.Forms.Label
        Me._S_InputNo_10 = New System.Windows.Forms.Label
        Me._Label2_11 = New System.Windows.Forms.Label
        Me._S_InputNo_11 = New System.Windows.Forms.Label
        Me._Label2_12 = New System.Windows.Forms.Label
        Me._S_InputNo_12 = New System.Windows.Forms.Label
        Me._Label2_13 = New System.Windows.Forms.Label
        Me._S_InputNo_13 = New System.Windows.Forms.Label
        Me._Label2_14 = New System.Windows.Forms.Label
        Me._S_InputNo_14 = New System.Windows.Forms.Label
        Me._Label2_15 = New System.Windows.Forms.Label
        Me._S_InputNo_15 = New System.Windows.Forms.Label
        Me._Label2_16 = New System.Windows.Forms.Label
        Me._S_InputNo_16 = New System.Windows.Forms.Label
        Me._Label2_17 = New System.Windows.Forms.Label
        Me._S_InputNo_17 = New System.Windows.Forms.Label
        Me._Label2_18 = New System.Windows.Forms.Label
        Me._S_InputNo_18 = New System.Windows.Forms.Label
        Me._Label2_19 = New System.Windows.Forms.Label
        Me._S_InputNo_19 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextState = New System.Windows.Forms.TextBox
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me._CB_OutNo_0 = New System.Windows.Forms.Button
        Me._S_OutputNo_0 = New System.Windows.Forms.Label
        Me._CB_OutNo_1 = New System.Windows.Forms.Button
        Me._S_OutputNo_1 = New System.Windows.Forms.Label
        Me._CB_OutNo_2 = New System.Windows.Forms.Button
        Me._S_OutputNo_2 = New System.Windows.Forms.Label
        Me._CB_OutNo_3 = New System.Windows.Forms.Button
        Me._S_OutputNo_3 = New System.Windows.Forms.Label
        Me._CB_OutNo_4 = New System.Windows.Forms.Button
        Me._S_OutputNo_4 = New System.Windows.Forms.Label
        Me._CB_OutNo_5 = New System.Windows.Forms.Button
        Me._S_OutputNo_5 = New System.Windows.Forms.Label
        Me._CB_OutNo_6 = New System.Windows.Forms.Button
        Me._S_OutputNo_6 = New System.Windows.Forms.Label
        Me._CB_OutNo_7 = New System.Windows.Forms.Button
        Me._S_OutputNo_7 = New System.Windows.Forms.Label
        Me._CB_OutNo_8 = New System.Windows.Forms.Button
        Me._S_OutputNo_8 = New System.Windows.Forms.Label
        Me._CB_OutNo_9 = New System.Windows.Forms.Button
        Me._S_OutputNo_9 = New System.Windows.Forms.Label
        Me._CB_OutNo_10 = New System.Windows.Forms.Button
        Me._S_OutputNo_10 = New System.Windows.Forms.Label
        Me._CB_OutNo_11 = New System.Windows.Forms.Button
        Me._S_OutputNo_11 = New System.Windows.Forms.Label
        Me._CB_OutNo_12 = New System.Windows.Forms.Button
        Me._S_OutputNo_12 = New System.Windows.Forms.Label
        Me._CB_OutNo_13 = New System.Windows.Forms.Button
        Me._S_OutputNo_13 = New System.Windows.Forms.Label
        Me._CB_OutNo_14 = New System.Windows.Forms.Button
        Me._S_OutputNo_14 = New System.Windows.Forms.Label
        Me._CB_OutNo_15 = New System.Windows.Forms.Button
        Me._S_OutputNo_15 = New System.Windows.Forms.Label
        Me._CB_OutNo_16 = New System.Windows.Forms.Button
        Me._S_OutputNo_16 = New System.Windows.Forms.Label
        Me._CB_OutNo_17 = New System.Windows.Forms.Button
        Me._S_OutputNo_17 = New System.Windows.Forms.Label
        Me._CB_OutNo_18 = New System.Windows.Forms.Button
        Me._S_OutputNo_18 = New System.Windows.Forms.Label
        Me._CB_OutNo_19 = New System.Windows.Forms.Button
        Me._S_OutputNo_19 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.CommandOn = New System.Windows.Forms.Button
        Me.CmdOFF = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextOutState = New System.Windows.Forms.TextBox
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me._Command_SEVON_0 = New System.Windows.Forms.Button
        Me._Command_SEVON_1 = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me._Command_CMP_0 = New System.Windows.Forms.Button
        Me._Command_CMP_1 = New System.Windows.Forms.Button
        Me.CommandERC = New System.Windows.Forms.Button
        Me._TextOption_2 = New System.Windows.Forms.TextBox
        Me.CommandWop = New System.Windows.Forms.Button
        Me.TextSetOut = New System.Windows.Forms.TextBox
        Me.CommandInOutport = New System.Windows.Forms.Button
        Me.CB_OutNo = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.Command_CMP = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.Command_SEVON = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label2 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.S_ALM = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.S_cmp = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.S_ERC = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.S_EXPM = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.S_EXPP = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.S_INDEX = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.S_INP = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.S_InputNo = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.S_LTC = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.S_NEL = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.S_ORG = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.S_OutputNo = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.S_PEL = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.S_RDY = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.S_SD = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.S_SEVON = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.TextOption = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.TextRenv2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Frame1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame5.SuspendLayout()
        CType(Me.CB_OutNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Command_CMP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Command_SEVON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S_ALM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S_cmp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S_ERC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S_EXPM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S_EXPP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S_INDEX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S_INP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S_InputNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S_LTC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S_NEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S_ORG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S_OutputNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S_PEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S_RDY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S_SD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S_SEVON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextRenv2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 50
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me._Label1_0)
        Me.Frame1.Controls.Add(Me._Label1_1)
        Me.Frame1.Controls.Add(Me._Label1_2)
        Me.Frame1.Controls.Add(Me._Label1_3)
        Me.Frame1.Controls.Add(Me._Label1_4)
        Me.Frame1.Controls.Add(Me._Label1_5)
        Me.Frame1.Controls.Add(Me._Label1_6)
        Me.Frame1.Controls.Add(Me._Label1_7)
        Me.Frame1.Controls.Add(Me._Label1_8)
        Me.Frame1.Controls.Add(Me._Label1_9)
        Me.Frame1.Controls.Add(Me._Label1_10)
        Me.Frame1.Controls.Add(Me._Label1_11)
        Me.Frame1.Controls.Add(Me._Label1_12)
        Me.Frame1.Controls.Add(Me._Label1_13)
        Me.Frame1.Controls.Add(Me._Label1_14)
        Me.Frame1.Controls.Add(Me._Label1_15)
        Me.Frame1.Controls.Add(Me._Label1_16)
        Me.Frame1.Controls.Add(Me._Label1_17)
        Me.Frame1.Controls.Add(Me._S_ALM_0)
        Me.Frame1.Controls.Add(Me._S_PEL_0)
        Me.Frame1.Controls.Add(Me._S_NEL_0)
        Me.Frame1.Controls.Add(Me._S_ORG_0)
        Me.Frame1.Controls.Add(Me._S_ERC_0)
        Me.Frame1.Controls.Add(Me._S_EXPP_0)
        Me.Frame1.Controls.Add(Me._S_EXPM_0)
        Me.Frame1.Controls.Add(Me._S_SD_0)
        Me.Frame1.Controls.Add(Me._S_INP_0)
        Me.Frame1.Controls.Add(Me._S_INDEX_0)
        Me.Frame1.Controls.Add(Me._S_RDY_0)
        Me.Frame1.Controls.Add(Me._S_SEVON_0)
        Me.Frame1.Controls.Add(Me._S_cmp_0)
        Me.Frame1.Controls.Add(Me._S_LTC_0)
        Me.Frame1.Controls.Add(Me._S_ALM_1)
        Me.Frame1.Controls.Add(Me._S_PEL_1)
        Me.Frame1.Controls.Add(Me._S_NEL_1)
        Me.Frame1.Controls.Add(Me._S_ORG_1)
        Me.Frame1.Controls.Add(Me._S_ERC_1)
        Me.Frame1.Controls.Add(Me._S_EXPP_1)
        Me.Frame1.Controls.Add(Me._S_EXPM_1)
        Me.Frame1.Controls.Add(Me._S_SD_1)
        Me.Frame1.Controls.Add(Me._S_INP_1)
        Me.Frame1.Controls.Add(Me._S_INDEX_1)
        Me.Frame1.Controls.Add(Me._S_RDY_1)
        Me.Frame1.Controls.Add(Me._S_SEVON_1)
        Me.Frame1.Controls.Add(Me._S_cmp_1)
        Me.Frame1.Controls.Add(Me._S_LTC_1)
        Me.Frame1.Controls.Add(Me._S_ALM_2)
        Me.Frame1.Controls.Add(Me._S_PEL_2)
        Me.Frame1.Controls.Add(Me._S_NEL_2)
        Me.Frame1.Controls.Add(Me._S_ORG_2)
        Me.Frame1.Controls.Add(Me._S_ERC_2)
        Me.Frame1.Controls.Add(Me._S_EXPP_2)
        Me.Frame1.Controls.Add(Me._S_EXPM_2)
        Me.Frame1.Controls.Add(Me._S_SD_2)
        Me.Frame1.Controls.Add(Me._S_INP_2)
        Me.Frame1.Controls.Add(Me._S_INDEX_2)
        Me.Frame1.Controls.Add(Me._S_RDY_2)
        Me.Frame1.Controls.Add(Me._S_SEVON_2)
        Me.Frame1.Controls.Add(Me._S_cmp_2)
        Me.Frame1.Controls.Add(Me._S_LTC_2)
        Me.Frame1.Controls.Add(Me._S_ALM_3)
        Me.Frame1.Controls.Add(Me._S_PEL_3)
        Me.Frame1.Controls.Add(Me._S_NEL_3)
        Me.Frame1.Controls.Add(Me._S_ORG_3)
        Me.Frame1.Controls.Add(Me._S_ERC_3)
        Me.Frame1.Controls.Add(Me._S_EXPP_3)
        Me.Frame1.Controls.Add(Me._S_EXPM_3)
        Me.Frame1.Controls.Add(Me._S_SD_3)
        Me.Frame1.Controls.Add(Me._S_INP_3)
        Me.Frame1.Controls.Add(Me._S_INDEX_3)
        Me.Frame1.Controls.Add(Me._S_RDY_3)
        Me.Frame1.Controls.Add(Me._S_SEVON_3)
        Me.Frame1.Controls.Add(Me._S_cmp_3)
        Me.Frame1.Controls.Add(Me._S_LTC_3)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Controls.Add(Me.Label10)
        Me.Frame1.Controls.Add(Me._TextOption_0)
        Me.Frame1.Controls.Add(Me._TextRenv2_0)
        Me.Frame1.Controls.Add(Me._TextOption_1)
        Me.Frame1.Controls.Add(Me._TextRenv2_1)
        Me.Frame1.ForeColor = System.Drawing.Color.Blue
        Me.Frame1.Location = New System.Drawing.Point(8, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(704, 84)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "轴信号状态"
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
        Me._Label1_0.Location = New System.Drawing.Point(48, 16)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(38, 16)
        Me._Label1_0.TabIndex = 2
        Me._Label1_0.Text = "ALM"
        Me._Label1_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
        Me._Label1_1.Location = New System.Drawing.Point(86, 16)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(38, 16)
        Me._Label1_1.TabIndex = 3
        Me._Label1_1.Text = "PEL"
        Me._Label1_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_2
        '
        Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_2, CType(2, Short))
        Me._Label1_2.Location = New System.Drawing.Point(124, 16)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(38, 16)
        Me._Label1_2.TabIndex = 4
        Me._Label1_2.Text = "NEL"
        Me._Label1_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_3
        '
        Me._Label1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_3, CType(3, Short))
        Me._Label1_3.Location = New System.Drawing.Point(162, 16)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(38, 16)
        Me._Label1_3.TabIndex = 5
        Me._Label1_3.Text = "ORG"
        Me._Label1_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_4
        '
        Me._Label1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_4, CType(4, Short))
        Me._Label1_4.Location = New System.Drawing.Point(200, 16)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(38, 16)
        Me._Label1_4.TabIndex = 6
        Me._Label1_4.Text = "ERC"
        Me._Label1_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_5
        '
        Me._Label1_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_5, CType(5, Short))
        Me._Label1_5.Location = New System.Drawing.Point(238, 16)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(38, 16)
        Me._Label1_5.TabIndex = 7
        Me._Label1_5.Text = "EXPP"
        Me._Label1_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_6
        '
        Me._Label1_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_6, CType(6, Short))
        Me._Label1_6.Location = New System.Drawing.Point(276, 16)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(38, 16)
        Me._Label1_6.TabIndex = 8
        Me._Label1_6.Text = "EXPM"
        Me._Label1_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_7
        '
        Me._Label1_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_7, CType(7, Short))
        Me._Label1_7.Location = New System.Drawing.Point(314, 16)
        Me._Label1_7.Name = "_Label1_7"
        Me._Label1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_7.Size = New System.Drawing.Size(38, 16)
        Me._Label1_7.TabIndex = 9
        Me._Label1_7.Text = "SD"
        Me._Label1_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_8
        '
        Me._Label1_8.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_8, CType(8, Short))
        Me._Label1_8.Location = New System.Drawing.Point(352, 16)
        Me._Label1_8.Name = "_Label1_8"
        Me._Label1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_8.Size = New System.Drawing.Size(38, 16)
        Me._Label1_8.TabIndex = 10
        Me._Label1_8.Text = "INP"
        Me._Label1_8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_9
        '
        Me._Label1_9.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_9, CType(9, Short))
        Me._Label1_9.Location = New System.Drawing.Point(390, 16)
        Me._Label1_9.Name = "_Label1_9"
        Me._Label1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_9.Size = New System.Drawing.Size(38, 16)
        Me._Label1_9.TabIndex = 11
        Me._Label1_9.Text = "INDEX"
        Me._Label1_9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_10
        '
        Me._Label1_10.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_10, CType(10, Short))
        Me._Label1_10.Location = New System.Drawing.Point(428, 16)
        Me._Label1_10.Name = "_Label1_10"
        Me._Label1_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_10.Size = New System.Drawing.Size(38, 16)
        Me._Label1_10.TabIndex = 12
        Me._Label1_10.Text = "RDY"
        Me._Label1_10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_11
        '
        Me._Label1_11.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_11, CType(11, Short))
        Me._Label1_11.Location = New System.Drawing.Point(466, 16)
        Me._Label1_11.Name = "_Label1_11"
        Me._Label1_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_11.Size = New System.Drawing.Size(38, 16)
        Me._Label1_11.TabIndex = 13
        Me._Label1_11.Text = "SEVON"
        Me._Label1_11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_12
        '
        Me._Label1_12.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_12, CType(12, Short))
        Me._Label1_12.Location = New System.Drawing.Point(504, 16)
        Me._Label1_12.Name = "_Label1_12"
        Me._Label1_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_12.Size = New System.Drawing.Size(38, 16)
        Me._Label1_12.TabIndex = 14
        Me._Label1_12.Text = "CMP"
        Me._Label1_12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_13
        '
        Me._Label1_13.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_13, CType(13, Short))
        Me._Label1_13.Location = New System.Drawing.Point(542, 16)
        Me._Label1_13.Name = "_Label1_13"
        Me._Label1_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_13.Size = New System.Drawing.Size(38, 16)
        Me._Label1_13.TabIndex = 15
        Me._Label1_13.Text = "LTC"
        Me._Label1_13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_14
        '
        Me._Label1_14.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_14, CType(14, Short))
        Me._Label1_14.Location = New System.Drawing.Point(8, 34)
        Me._Label1_14.Name = "_Label1_14"
        Me._Label1_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_14.Size = New System.Drawing.Size(40, 16)
        Me._Label1_14.TabIndex = 16
        Me._Label1_14.Text = "第0轴"
        '
        '_Label1_15
        '
        Me._Label1_15.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_15, CType(15, Short))
        Me._Label1_15.Location = New System.Drawing.Point(8, 56)
        Me._Label1_15.Name = "_Label1_15"
        Me._Label1_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_15.Size = New System.Drawing.Size(40, 16)
        Me._Label1_15.TabIndex = 17
        Me._Label1_15.Text = "第1轴"
        '
        '_Label1_16
        '
        Me._Label1_16.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_16, CType(16, Short))
        Me._Label1_16.Location = New System.Drawing.Point(8, 78)
        Me._Label1_16.Name = "_Label1_16"
        Me._Label1_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_16.Size = New System.Drawing.Size(40, 16)
        Me._Label1_16.TabIndex = 18
        Me._Label1_16.Text = "第2轴"
        Me._Label1_16.Visible = False
        '
        '_Label1_17
        '
        Me._Label1_17.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_17, CType(17, Short))
        Me._Label1_17.Location = New System.Drawing.Point(8, 100)
        Me._Label1_17.Name = "_Label1_17"
        Me._Label1_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_17.Size = New System.Drawing.Size(40, 16)
        Me._Label1_17.TabIndex = 19
        Me._Label1_17.Text = "第3轴"
        Me._Label1_17.Visible = False
        '
        '_S_ALM_0
        '
        Me._S_ALM_0.BackColor = System.Drawing.Color.Lime
        Me._S_ALM_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_ALM_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_ALM_0.ForeColor = System.Drawing.Color.Black
        Me.S_ALM.SetIndex(Me._S_ALM_0, CType(0, Short))
        Me._S_ALM_0.Location = New System.Drawing.Point(60, 36)
        Me._S_ALM_0.Name = "_S_ALM_0"
        Me._S_ALM_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_ALM_0.Size = New System.Drawing.Size(13, 13)
        Me._S_ALM_0.TabIndex = 20
        '
        '_S_PEL_0
        '
        Me._S_PEL_0.BackColor = System.Drawing.Color.Lime
        Me._S_PEL_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_PEL_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_PEL_0.ForeColor = System.Drawing.Color.Black
        Me.S_PEL.SetIndex(Me._S_PEL_0, CType(0, Short))
        Me._S_PEL_0.Location = New System.Drawing.Point(98, 36)
        Me._S_PEL_0.Name = "_S_PEL_0"
        Me._S_PEL_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_PEL_0.Size = New System.Drawing.Size(13, 13)
        Me._S_PEL_0.TabIndex = 21
        '
        '_S_NEL_0
        '
        Me._S_NEL_0.BackColor = System.Drawing.Color.Lime
        Me._S_NEL_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_NEL_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_NEL_0.ForeColor = System.Drawing.Color.Black
        Me.S_NEL.SetIndex(Me._S_NEL_0, CType(0, Short))
        Me._S_NEL_0.Location = New System.Drawing.Point(136, 36)
        Me._S_NEL_0.Name = "_S_NEL_0"
        Me._S_NEL_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_NEL_0.Size = New System.Drawing.Size(13, 13)
        Me._S_NEL_0.TabIndex = 22
        '
        '_S_ORG_0
        '
        Me._S_ORG_0.BackColor = System.Drawing.Color.Lime
        Me._S_ORG_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_ORG_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_ORG_0.ForeColor = System.Drawing.Color.Black
        Me.S_ORG.SetIndex(Me._S_ORG_0, CType(0, Short))
        Me._S_ORG_0.Location = New System.Drawing.Point(174, 36)
        Me._S_ORG_0.Name = "_S_ORG_0"
        Me._S_ORG_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_ORG_0.Size = New System.Drawing.Size(13, 13)
        Me._S_ORG_0.TabIndex = 23
        '
        '_S_ERC_0
        '
        Me._S_ERC_0.BackColor = System.Drawing.Color.Lime
        Me._S_ERC_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_ERC_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_ERC_0.ForeColor = System.Drawing.Color.Black
        Me.S_ERC.SetIndex(Me._S_ERC_0, CType(0, Short))
        Me._S_ERC_0.Location = New System.Drawing.Point(212, 36)
        Me._S_ERC_0.Name = "_S_ERC_0"
        Me._S_ERC_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_ERC_0.Size = New System.Drawing.Size(13, 13)
        Me._S_ERC_0.TabIndex = 24
        '
        '_S_EXPP_0
        '
        Me._S_EXPP_0.BackColor = System.Drawing.Color.Lime
        Me._S_EXPP_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_EXPP_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_EXPP_0.ForeColor = System.Drawing.Color.Black
        Me.S_EXPP.SetIndex(Me._S_EXPP_0, CType(0, Short))
        Me._S_EXPP_0.Location = New System.Drawing.Point(250, 36)
        Me._S_EXPP_0.Name = "_S_EXPP_0"
        Me._S_EXPP_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_EXPP_0.Size = New System.Drawing.Size(13, 13)
        Me._S_EXPP_0.TabIndex = 25
        '
        '_S_EXPM_0
        '
        Me._S_EXPM_0.BackColor = System.Drawing.Color.Lime
        Me._S_EXPM_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_EXPM_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_EXPM_0.ForeColor = System.Drawing.Color.Black
        Me.S_EXPM.SetIndex(Me._S_EXPM_0, CType(0, Short))
        Me._S_EXPM_0.Location = New System.Drawing.Point(288, 36)
        Me._S_EXPM_0.Name = "_S_EXPM_0"
        Me._S_EXPM_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_EXPM_0.Size = New System.Drawing.Size(13, 13)
        Me._S_EXPM_0.TabIndex = 26
        '
        '_S_SD_0
        '
        Me._S_SD_0.BackColor = System.Drawing.Color.Lime
        Me._S_SD_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_SD_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_SD_0.ForeColor = System.Drawing.Color.Black
        Me.S_SD.SetIndex(Me._S_SD_0, CType(0, Short))
        Me._S_SD_0.Location = New System.Drawing.Point(326, 36)
        Me._S_SD_0.Name = "_S_SD_0"
        Me._S_SD_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_SD_0.Size = New System.Drawing.Size(13, 13)
        Me._S_SD_0.TabIndex = 27
        '
        '_S_INP_0
        '
        Me._S_INP_0.BackColor = System.Drawing.Color.Lime
        Me._S_INP_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_INP_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_INP_0.ForeColor = System.Drawing.Color.Black
        Me.S_INP.SetIndex(Me._S_INP_0, CType(0, Short))
        Me._S_INP_0.Location = New System.Drawing.Point(364, 36)
        Me._S_INP_0.Name = "_S_INP_0"
        Me._S_INP_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_INP_0.Size = New System.Drawing.Size(13, 13)
        Me._S_INP_0.TabIndex = 28
        '
        '_S_INDEX_0
        '
        Me._S_INDEX_0.BackColor = System.Drawing.Color.Lime
        Me._S_INDEX_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_INDEX_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_INDEX_0.ForeColor = System.Drawing.Color.Black
        Me.S_INDEX.SetIndex(Me._S_INDEX_0, CType(0, Short))
        Me._S_INDEX_0.Location = New System.Drawing.Point(402, 36)
        Me._S_INDEX_0.Name = "_S_INDEX_0"
        Me._S_INDEX_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_INDEX_0.Size = New System.Drawing.Size(13, 13)
        Me._S_INDEX_0.TabIndex = 29
        '
        '_S_RDY_0
        '
        Me._S_RDY_0.BackColor = System.Drawing.Color.Lime
        Me._S_RDY_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_RDY_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_RDY_0.ForeColor = System.Drawing.Color.Black
        Me.S_RDY.SetIndex(Me._S_RDY_0, CType(0, Short))
        Me._S_RDY_0.Location = New System.Drawing.Point(440, 36)
        Me._S_RDY_0.Name = "_S_RDY_0"
        Me._S_RDY_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_RDY_0.Size = New System.Drawing.Size(13, 13)
        Me._S_RDY_0.TabIndex = 30
        '
        '_S_SEVON_0
        '
        Me._S_SEVON_0.BackColor = System.Drawing.Color.Lime
        Me._S_SEVON_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_SEVON_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_SEVON_0.ForeColor = System.Drawing.Color.Black
        Me.S_SEVON.SetIndex(Me._S_SEVON_0, CType(0, Short))
        Me._S_SEVON_0.Location = New System.Drawing.Point(478, 36)
        Me._S_SEVON_0.Name = "_S_SEVON_0"
        Me._S_SEVON_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_SEVON_0.Size = New System.Drawing.Size(13, 13)
        Me._S_SEVON_0.TabIndex = 31
        '
        '_S_cmp_0
        '
        Me._S_cmp_0.BackColor = System.Drawing.Color.Lime
        Me._S_cmp_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_cmp_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_cmp_0.ForeColor = System.Drawing.Color.Black
        Me.S_cmp.SetIndex(Me._S_cmp_0, CType(0, Short))
        Me._S_cmp_0.Location = New System.Drawing.Point(516, 36)
        Me._S_cmp_0.Name = "_S_cmp_0"
        Me._S_cmp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_cmp_0.Size = New System.Drawing.Size(13, 13)
        Me._S_cmp_0.TabIndex = 32
        '
        '_S_LTC_0
        '
        Me._S_LTC_0.BackColor = System.Drawing.Color.Lime
        Me._S_LTC_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_LTC_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_LTC_0.ForeColor = System.Drawing.Color.Black
        Me.S_LTC.SetIndex(Me._S_LTC_0, CType(0, Short))
        Me._S_LTC_0.Location = New System.Drawing.Point(554, 36)
        Me._S_LTC_0.Name = "_S_LTC_0"
        Me._S_LTC_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_LTC_0.Size = New System.Drawing.Size(13, 13)
        Me._S_LTC_0.TabIndex = 33
        '
        '_S_ALM_1
        '
        Me._S_ALM_1.BackColor = System.Drawing.Color.Lime
        Me._S_ALM_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_ALM_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_ALM_1.ForeColor = System.Drawing.Color.Black
        Me.S_ALM.SetIndex(Me._S_ALM_1, CType(1, Short))
        Me._S_ALM_1.Location = New System.Drawing.Point(60, 58)
        Me._S_ALM_1.Name = "_S_ALM_1"
        Me._S_ALM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_ALM_1.Size = New System.Drawing.Size(13, 13)
        Me._S_ALM_1.TabIndex = 34
        '
        '_S_PEL_1
        '
        Me._S_PEL_1.BackColor = System.Drawing.Color.Lime
        Me._S_PEL_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_PEL_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_PEL_1.ForeColor = System.Drawing.Color.Black
        Me.S_PEL.SetIndex(Me._S_PEL_1, CType(1, Short))
        Me._S_PEL_1.Location = New System.Drawing.Point(98, 58)
        Me._S_PEL_1.Name = "_S_PEL_1"
        Me._S_PEL_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_PEL_1.Size = New System.Drawing.Size(13, 13)
        Me._S_PEL_1.TabIndex = 35
        '
        '_S_NEL_1
        '
        Me._S_NEL_1.BackColor = System.Drawing.Color.Lime
        Me._S_NEL_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_NEL_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_NEL_1.ForeColor = System.Drawing.Color.Black
        Me.S_NEL.SetIndex(Me._S_NEL_1, CType(1, Short))
        Me._S_NEL_1.Location = New System.Drawing.Point(136, 58)
        Me._S_NEL_1.Name = "_S_NEL_1"
        Me._S_NEL_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_NEL_1.Size = New System.Drawing.Size(13, 13)
        Me._S_NEL_1.TabIndex = 36
        '
        '_S_ORG_1
        '
        Me._S_ORG_1.BackColor = System.Drawing.Color.Lime
        Me._S_ORG_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_ORG_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_ORG_1.ForeColor = System.Drawing.Color.Black
        Me.S_ORG.SetIndex(Me._S_ORG_1, CType(1, Short))
        Me._S_ORG_1.Location = New System.Drawing.Point(174, 58)
        Me._S_ORG_1.Name = "_S_ORG_1"
        Me._S_ORG_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_ORG_1.Size = New System.Drawing.Size(13, 13)
        Me._S_ORG_1.TabIndex = 37
        '
        '_S_ERC_1
        '
        Me._S_ERC_1.BackColor = System.Drawing.Color.Lime
        Me._S_ERC_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_ERC_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_ERC_1.ForeColor = System.Drawing.Color.Black
        Me.S_ERC.SetIndex(Me._S_ERC_1, CType(1, Short))
        Me._S_ERC_1.Location = New System.Drawing.Point(212, 58)
        Me._S_ERC_1.Name = "_S_ERC_1"
        Me._S_ERC_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_ERC_1.Size = New System.Drawing.Size(13, 13)
        Me._S_ERC_1.TabIndex = 38
        '
        '_S_EXPP_1
        '
        Me._S_EXPP_1.BackColor = System.Drawing.Color.Lime
        Me._S_EXPP_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_EXPP_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_EXPP_1.ForeColor = System.Drawing.Color.Black
        Me.S_EXPP.SetIndex(Me._S_EXPP_1, CType(1, Short))
        Me._S_EXPP_1.Location = New System.Drawing.Point(250, 58)
        Me._S_EXPP_1.Name = "_S_EXPP_1"
        Me._S_EXPP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_EXPP_1.Size = New System.Drawing.Size(13, 13)
        Me._S_EXPP_1.TabIndex = 39
        '
        '_S_EXPM_1
        '
        Me._S_EXPM_1.BackColor = System.Drawing.Color.Lime
        Me._S_EXPM_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_EXPM_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_EXPM_1.ForeColor = System.Drawing.Color.Black
        Me.S_EXPM.SetIndex(Me._S_EXPM_1, CType(1, Short))
        Me._S_EXPM_1.Location = New System.Drawing.Point(288, 58)
        Me._S_EXPM_1.Name = "_S_EXPM_1"
        Me._S_EXPM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_EXPM_1.Size = New System.Drawing.Size(13, 13)
        Me._S_EXPM_1.TabIndex = 40
        '
        '_S_SD_1
        '
        Me._S_SD_1.BackColor = System.Drawing.Color.Lime
        Me._S_SD_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_SD_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_SD_1.ForeColor = System.Drawing.Color.Black
        Me.S_SD.SetIndex(Me._S_SD_1, CType(1, Short))
        Me._S_SD_1.Location = New System.Drawing.Point(326, 58)
        Me._S_SD_1.Name = "_S_SD_1"
        Me._S_SD_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_SD_1.Size = New System.Drawing.Size(13, 13)
        Me._S_SD_1.TabIndex = 41
        '
        '_S_INP_1
        '
        Me._S_INP_1.BackColor = System.Drawing.Color.Lime
        Me._S_INP_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_INP_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_INP_1.ForeColor = System.Drawing.Color.Black
        Me.S_INP.SetIndex(Me._S_INP_1, CType(1, Short))
        Me._S_INP_1.Location = New System.Drawing.Point(364, 58)
        Me._S_INP_1.Name = "_S_INP_1"
        Me._S_INP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_INP_1.Size = New System.Drawing.Size(13, 13)
        Me._S_INP_1.TabIndex = 42
        '
        '_S_INDEX_1
        '
        Me._S_INDEX_1.BackColor = System.Drawing.Color.Lime
        Me._S_INDEX_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_INDEX_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_INDEX_1.ForeColor = System.Drawing.Color.Black
        Me.S_INDEX.SetIndex(Me._S_INDEX_1, CType(1, Short))
        Me._S_INDEX_1.Location = New System.Drawing.Point(402, 58)
        Me._S_INDEX_1.Name = "_S_INDEX_1"
        Me._S_INDEX_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_INDEX_1.Size = New System.Drawing.Size(13, 13)
        Me._S_INDEX_1.TabIndex = 43
        '
        '_S_RDY_1
        '
        Me._S_RDY_1.BackColor = System.Drawing.Color.Lime
        Me._S_RDY_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_RDY_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_RDY_1.ForeColor = System.Drawing.Color.Black
        Me.S_RDY.SetIndex(Me._S_RDY_1, CType(1, Short))
        Me._S_RDY_1.Location = New System.Drawing.Point(440, 58)
        Me._S_RDY_1.Name = "_S_RDY_1"
        Me._S_RDY_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_RDY_1.Size = New System.Drawing.Size(13, 13)
        Me._S_RDY_1.TabIndex = 44
        '
        '_S_SEVON_1
        '
        Me._S_SEVON_1.BackColor = System.Drawing.Color.Lime
        Me._S_SEVON_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_SEVON_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_SEVON_1.ForeColor = System.Drawing.Color.Black
        Me.S_SEVON.SetIndex(Me._S_SEVON_1, CType(1, Short))
        Me._S_SEVON_1.Location = New System.Drawing.Point(478, 58)
        Me._S_SEVON_1.Name = "_S_SEVON_1"
        Me._S_SEVON_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_SEVON_1.Size = New System.Drawing.Size(13, 13)
        Me._S_SEVON_1.TabIndex = 45
        '
        '_S_cmp_1
        '
        Me._S_cmp_1.BackColor = System.Drawing.Color.Lime
        Me._S_cmp_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_cmp_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_cmp_1.ForeColor = System.Drawing.Color.Black
        Me.S_cmp.SetIndex(Me._S_cmp_1, CType(1, Short))
        Me._S_cmp_1.Location = New System.Drawing.Point(516, 58)
        Me._S_cmp_1.Name = "_S_cmp_1"
        Me._S_cmp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_cmp_1.Size = New System.Drawing.Size(13, 13)
        Me._S_cmp_1.TabIndex = 46
        '
        '_S_LTC_1
        '
        Me._S_LTC_1.BackColor = System.Drawing.Color.Lime
        Me._S_LTC_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_LTC_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_LTC_1.ForeColor = System.Drawing.Color.Black
        Me.S_LTC.SetIndex(Me._S_LTC_1, CType(1, Short))
        Me._S_LTC_1.Location = New System.Drawing.Point(554, 58)
        Me._S_LTC_1.Name = "_S_LTC_1"
        Me._S_LTC_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_LTC_1.Size = New System.Drawing.Size(13, 13)
        Me._S_LTC_1.TabIndex = 47
        '
        '_S_ALM_2
        '
        Me._S_ALM_2.BackColor = System.Drawing.Color.Lime
        Me._S_ALM_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_ALM_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_ALM_2.ForeColor = System.Drawing.Color.Black
        Me.S_ALM.SetIndex(Me._S_ALM_2, CType(2, Short))
        Me._S_ALM_2.Location = New System.Drawing.Point(60, 80)
        Me._S_ALM_2.Name = "_S_ALM_2"
        Me._S_ALM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_ALM_2.Size = New System.Drawing.Size(13, 13)
        Me._S_ALM_2.TabIndex = 48
        Me._S_ALM_2.Visible = False
        '
        '_S_PEL_2
        '
        Me._S_PEL_2.BackColor = System.Drawing.Color.Lime
        Me._S_PEL_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_PEL_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_PEL_2.ForeColor = System.Drawing.Color.Black
        Me.S_PEL.SetIndex(Me._S_PEL_2, CType(2, Short))
        Me._S_PEL_2.Location = New System.Drawing.Point(98, 80)
        Me._S_PEL_2.Name = "_S_PEL_2"
        Me._S_PEL_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_PEL_2.Size = New System.Drawing.Size(13, 13)
        Me._S_PEL_2.TabIndex = 49
        Me._S_PEL_2.Visible = False
        '
        '_S_NEL_2
        '
        Me._S_NEL_2.BackColor = System.Drawing.Color.Lime
        Me._S_NEL_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_NEL_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_NEL_2.ForeColor = System.Drawing.Color.Black
        Me.S_NEL.SetIndex(Me._S_NEL_2, CType(2, Short))
        Me._S_NEL_2.Location = New System.Drawing.Point(136, 80)
        Me._S_NEL_2.Name = "_S_NEL_2"
        Me._S_NEL_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_NEL_2.Size = New System.Drawing.Size(13, 13)
        Me._S_NEL_2.TabIndex = 50
        Me._S_NEL_2.Visible = False
        '
        '_S_ORG_2
        '
        Me._S_ORG_2.BackColor = System.Drawing.Color.Lime
        Me._S_ORG_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_ORG_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_ORG_2.ForeColor = System.Drawing.Color.Black
        Me.S_ORG.SetIndex(Me._S_ORG_2, CType(2, Short))
        Me._S_ORG_2.Location = New System.Drawing.Point(174, 80)
        Me._S_ORG_2.Name = "_S_ORG_2"
        Me._S_ORG_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_ORG_2.Size = New System.Drawing.Size(13, 13)
        Me._S_ORG_2.TabIndex = 51
        Me._S_ORG_2.Visible = False
        '
        '_S_ERC_2
        '
        Me._S_ERC_2.BackColor = System.Drawing.Color.Lime
        Me._S_ERC_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_ERC_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_ERC_2.ForeColor = System.Drawing.Color.Black
        Me.S_ERC.SetIndex(Me._S_ERC_2, CType(2, Short))
        Me._S_ERC_2.Location = New System.Drawing.Point(212, 80)
        Me._S_ERC_2.Name = "_S_ERC_2"
        Me._S_ERC_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_ERC_2.Size = New System.Drawing.Size(13, 13)
        Me._S_ERC_2.TabIndex = 52
        Me._S_ERC_2.Visible = False
        '
        '_S_EXPP_2
        '
        Me._S_EXPP_2.BackColor = System.Drawing.Color.Lime
        Me._S_EXPP_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_EXPP_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_EXPP_2.ForeColor = System.Drawing.Color.Black
        Me.S_EXPP.SetIndex(Me._S_EXPP_2, CType(2, Short))
        Me._S_EXPP_2.Location = New System.Drawing.Point(250, 80)
        Me._S_EXPP_2.Name = "_S_EXPP_2"
        Me._S_EXPP_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_EXPP_2.Size = New System.Drawing.Size(13, 13)
        Me._S_EXPP_2.TabIndex = 53
        Me._S_EXPP_2.Visible = False
        '
        '_S_EXPM_2
        '
        Me._S_EXPM_2.BackColor = System.Drawing.Color.Lime
        Me._S_EXPM_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_EXPM_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_EXPM_2.ForeColor = System.Drawing.Color.Black
        Me.S_EXPM.SetIndex(Me._S_EXPM_2, CType(2, Short))
        Me._S_EXPM_2.Location = New System.Drawing.Point(288, 80)
        Me._S_EXPM_2.Name = "_S_EXPM_2"
        Me._S_EXPM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_EXPM_2.Size = New System.Drawing.Size(13, 13)
        Me._S_EXPM_2.TabIndex = 54
        Me._S_EXPM_2.Visible = False
        '
        '_S_SD_2
        '
        Me._S_SD_2.BackColor = System.Drawing.Color.Lime
        Me._S_SD_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_SD_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_SD_2.ForeColor = System.Drawing.Color.Black
        Me.S_SD.SetIndex(Me._S_SD_2, CType(2, Short))
        Me._S_SD_2.Location = New System.Drawing.Point(326, 80)
        Me._S_SD_2.Name = "_S_SD_2"
        Me._S_SD_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_SD_2.Size = New System.Drawing.Size(13, 13)
        Me._S_SD_2.TabIndex = 55
        Me._S_SD_2.Visible = False
        '
        '_S_INP_2
        '
        Me._S_INP_2.BackColor = System.Drawing.Color.Lime
        Me._S_INP_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_INP_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_INP_2.ForeColor = System.Drawing.Color.Black
        Me.S_INP.SetIndex(Me._S_INP_2, CType(2, Short))
        Me._S_INP_2.Location = New System.Drawing.Point(364, 80)
        Me._S_INP_2.Name = "_S_INP_2"
        Me._S_INP_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_INP_2.Size = New System.Drawing.Size(13, 13)
        Me._S_INP_2.TabIndex = 56
        Me._S_INP_2.Visible = False
        '
        '_S_INDEX_2
        '
        Me._S_INDEX_2.BackColor = System.Drawing.Color.Lime
        Me._S_INDEX_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_INDEX_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_INDEX_2.ForeColor = System.Drawing.Color.Black
        Me.S_INDEX.SetIndex(Me._S_INDEX_2, CType(2, Short))
        Me._S_INDEX_2.Location = New System.Drawing.Point(402, 80)
        Me._S_INDEX_2.Name = "_S_INDEX_2"
        Me._S_INDEX_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_INDEX_2.Size = New System.Drawing.Size(13, 13)
        Me._S_INDEX_2.TabIndex = 57
        Me._S_INDEX_2.Visible = False
        '
        '_S_RDY_2
        '
        Me._S_RDY_2.BackColor = System.Drawing.Color.Lime
        Me._S_RDY_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_RDY_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_RDY_2.ForeColor = System.Drawing.Color.Black
        Me.S_RDY.SetIndex(Me._S_RDY_2, CType(2, Short))
        Me._S_RDY_2.Location = New System.Drawing.Point(440, 80)
        Me._S_RDY_2.Name = "_S_RDY_2"
        Me._S_RDY_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_RDY_2.Size = New System.Drawing.Size(13, 13)
        Me._S_RDY_2.TabIndex = 58
        Me._S_RDY_2.Visible = False
        '
        '_S_SEVON_2
        '
        Me._S_SEVON_2.BackColor = System.Drawing.Color.Lime
        Me._S_SEVON_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_SEVON_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_SEVON_2.ForeColor = System.Drawing.Color.Black
        Me.S_SEVON.SetIndex(Me._S_SEVON_2, CType(2, Short))
        Me._S_SEVON_2.Location = New System.Drawing.Point(478, 80)
        Me._S_SEVON_2.Name = "_S_SEVON_2"
        Me._S_SEVON_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_SEVON_2.Size = New System.Drawing.Size(13, 13)
        Me._S_SEVON_2.TabIndex = 59
        Me._S_SEVON_2.Visible = False
        '
        '_S_cmp_2
        '
        Me._S_cmp_2.BackColor = System.Drawing.Color.Lime
        Me._S_cmp_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_cmp_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_cmp_2.ForeColor = System.Drawing.Color.Black
        Me.S_cmp.SetIndex(Me._S_cmp_2, CType(2, Short))
        Me._S_cmp_2.Location = New System.Drawing.Point(516, 80)
        Me._S_cmp_2.Name = "_S_cmp_2"
        Me._S_cmp_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_cmp_2.Size = New System.Drawing.Size(13, 13)
        Me._S_cmp_2.TabIndex = 60
        Me._S_cmp_2.Visible = False
        '
        '_S_LTC_2
        '
        Me._S_LTC_2.BackColor = System.Drawing.Color.Lime
        Me._S_LTC_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_LTC_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_LTC_2.ForeColor = System.Drawing.Color.Black
        Me.S_LTC.SetIndex(Me._S_LTC_2, CType(2, Short))
        Me._S_LTC_2.Location = New System.Drawing.Point(554, 80)
        Me._S_LTC_2.Name = "_S_LTC_2"
        Me._S_LTC_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_LTC_2.Size = New System.Drawing.Size(13, 13)
        Me._S_LTC_2.TabIndex = 61
        Me._S_LTC_2.Visible = False
        '
        '_S_ALM_3
        '
        Me._S_ALM_3.BackColor = System.Drawing.Color.Lime
        Me._S_ALM_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_ALM_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_ALM_3.ForeColor = System.Drawing.Color.Black
        Me.S_ALM.SetIndex(Me._S_ALM_3, CType(3, Short))
        Me._S_ALM_3.Location = New System.Drawing.Point(60, 102)
        Me._S_ALM_3.Name = "_S_ALM_3"
        Me._S_ALM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_ALM_3.Size = New System.Drawing.Size(13, 13)
        Me._S_ALM_3.TabIndex = 62
        Me._S_ALM_3.Visible = False
        '
        '_S_PEL_3
        '
        Me._S_PEL_3.BackColor = System.Drawing.Color.Lime
        Me._S_PEL_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_PEL_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_PEL_3.ForeColor = System.Drawing.Color.Black
        Me.S_PEL.SetIndex(Me._S_PEL_3, CType(3, Short))
        Me._S_PEL_3.Location = New System.Drawing.Point(98, 102)
        Me._S_PEL_3.Name = "_S_PEL_3"
        Me._S_PEL_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_PEL_3.Size = New System.Drawing.Size(13, 13)
        Me._S_PEL_3.TabIndex = 63
        Me._S_PEL_3.Visible = False
        '
        '_S_NEL_3
        '
        Me._S_NEL_3.BackColor = System.Drawing.Color.Lime
        Me._S_NEL_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_NEL_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_NEL_3.ForeColor = System.Drawing.Color.Black
        Me.S_NEL.SetIndex(Me._S_NEL_3, CType(3, Short))
        Me._S_NEL_3.Location = New System.Drawing.Point(136, 102)
        Me._S_NEL_3.Name = "_S_NEL_3"
        Me._S_NEL_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_NEL_3.Size = New System.Drawing.Size(13, 13)
        Me._S_NEL_3.TabIndex = 64
        Me._S_NEL_3.Visible = False
        '
        '_S_ORG_3
        '
        Me._S_ORG_3.BackColor = System.Drawing.Color.Lime
        Me._S_ORG_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_ORG_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_ORG_3.ForeColor = System.Drawing.Color.Black
        Me.S_ORG.SetIndex(Me._S_ORG_3, CType(3, Short))
        Me._S_ORG_3.Location = New System.Drawing.Point(174, 102)
        Me._S_ORG_3.Name = "_S_ORG_3"
        Me._S_ORG_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_ORG_3.Size = New System.Drawing.Size(13, 13)
        Me._S_ORG_3.TabIndex = 65
        Me._S_ORG_3.Visible = False
        '
        '_S_ERC_3
        '
        Me._S_ERC_3.BackColor = System.Drawing.Color.Lime
        Me._S_ERC_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_ERC_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_ERC_3.ForeColor = System.Drawing.Color.Black
        Me.S_ERC.SetIndex(Me._S_ERC_3, CType(3, Short))
        Me._S_ERC_3.Location = New System.Drawing.Point(212, 102)
        Me._S_ERC_3.Name = "_S_ERC_3"
        Me._S_ERC_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_ERC_3.Size = New System.Drawing.Size(13, 13)
        Me._S_ERC_3.TabIndex = 66
        Me._S_ERC_3.Visible = False
        '
        '_S_EXPP_3
        '
        Me._S_EXPP_3.BackColor = System.Drawing.Color.Lime
        Me._S_EXPP_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_EXPP_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_EXPP_3.ForeColor = System.Drawing.Color.Black
        Me.S_EXPP.SetIndex(Me._S_EXPP_3, CType(3, Short))
        Me._S_EXPP_3.Location = New System.Drawing.Point(250, 102)
        Me._S_EXPP_3.Name = "_S_EXPP_3"
        Me._S_EXPP_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_EXPP_3.Size = New System.Drawing.Size(13, 13)
        Me._S_EXPP_3.TabIndex = 67
        Me._S_EXPP_3.Visible = False
        '
        '_S_EXPM_3
        '
        Me._S_EXPM_3.BackColor = System.Drawing.Color.Lime
        Me._S_EXPM_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_EXPM_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_EXPM_3.ForeColor = System.Drawing.Color.Black
        Me.S_EXPM.SetIndex(Me._S_EXPM_3, CType(3, Short))
        Me._S_EXPM_3.Location = New System.Drawing.Point(288, 102)
        Me._S_EXPM_3.Name = "_S_EXPM_3"
        Me._S_EXPM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_EXPM_3.Size = New System.Drawing.Size(13, 13)
        Me._S_EXPM_3.TabIndex = 68
        Me._S_EXPM_3.Visible = False
        '
        '_S_SD_3
        '
        Me._S_SD_3.BackColor = System.Drawing.Color.Lime
        Me._S_SD_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_SD_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_SD_3.ForeColor = System.Drawing.Color.Black
        Me.S_SD.SetIndex(Me._S_SD_3, CType(3, Short))
        Me._S_SD_3.Location = New System.Drawing.Point(326, 102)
        Me._S_SD_3.Name = "_S_SD_3"
        Me._S_SD_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_SD_3.Size = New System.Drawing.Size(13, 13)
        Me._S_SD_3.TabIndex = 69
        Me._S_SD_3.Visible = False
        '
        '_S_INP_3
        '
        Me._S_INP_3.BackColor = System.Drawing.Color.Lime
        Me._S_INP_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_INP_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_INP_3.ForeColor = System.Drawing.Color.Black
        Me.S_INP.SetIndex(Me._S_INP_3, CType(3, Short))
        Me._S_INP_3.Location = New System.Drawing.Point(364, 102)
        Me._S_INP_3.Name = "_S_INP_3"
        Me._S_INP_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_INP_3.Size = New System.Drawing.Size(13, 13)
        Me._S_INP_3.TabIndex = 70
        Me._S_INP_3.Visible = False
        '
        '_S_INDEX_3
        '
        Me._S_INDEX_3.BackColor = System.Drawing.Color.Lime
        Me._S_INDEX_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_INDEX_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_INDEX_3.ForeColor = System.Drawing.Color.Black
        Me.S_INDEX.SetIndex(Me._S_INDEX_3, CType(3, Short))
        Me._S_INDEX_3.Location = New System.Drawing.Point(402, 102)
        Me._S_INDEX_3.Name = "_S_INDEX_3"
        Me._S_INDEX_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_INDEX_3.Size = New System.Drawing.Size(13, 13)
        Me._S_INDEX_3.TabIndex = 71
        Me._S_INDEX_3.Visible = False
        '
        '_S_RDY_3
        '
        Me._S_RDY_3.BackColor = System.Drawing.Color.Lime
        Me._S_RDY_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_RDY_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_RDY_3.ForeColor = System.Drawing.Color.Black
        Me.S_RDY.SetIndex(Me._S_RDY_3, CType(3, Short))
        Me._S_RDY_3.Location = New System.Drawing.Point(440, 102)
        Me._S_RDY_3.Name = "_S_RDY_3"
        Me._S_RDY_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_RDY_3.Size = New System.Drawing.Size(13, 13)
        Me._S_RDY_3.TabIndex = 72
        Me._S_RDY_3.Visible = False
        '
        '_S_SEVON_3
        '
        Me._S_SEVON_3.BackColor = System.Drawing.Color.Lime
        Me._S_SEVON_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_SEVON_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_SEVON_3.ForeColor = System.Drawing.Color.Black
        Me.S_SEVON.SetIndex(Me._S_SEVON_3, CType(3, Short))
        Me._S_SEVON_3.Location = New System.Drawing.Point(478, 102)
        Me._S_SEVON_3.Name = "_S_SEVON_3"
        Me._S_SEVON_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_SEVON_3.Size = New System.Drawing.Size(13, 13)
        Me._S_SEVON_3.TabIndex = 73
        Me._S_SEVON_3.Visible = False
        '
        '_S_cmp_3
        '
        Me._S_cmp_3.BackColor = System.Drawing.Color.Lime
        Me._S_cmp_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_cmp_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_cmp_3.ForeColor = System.Drawing.Color.Black
        Me.S_cmp.SetIndex(Me._S_cmp_3, CType(3, Short))
        Me._S_cmp_3.Location = New System.Drawing.Point(516, 102)
        Me._S_cmp_3.Name = "_S_cmp_3"
        Me._S_cmp_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_cmp_3.Size = New System.Drawing.Size(13, 13)
        Me._S_cmp_3.TabIndex = 74
        Me._S_cmp_3.Visible = False
        '
        '_S_LTC_3
        '
        Me._S_LTC_3.BackColor = System.Drawing.Color.Lime
        Me._S_LTC_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_LTC_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_LTC_3.ForeColor = System.Drawing.Color.Black
        Me.S_LTC.SetIndex(Me._S_LTC_3, CType(3, Short))
        Me._S_LTC_3.Location = New System.Drawing.Point(554, 102)
        Me._S_LTC_3.Name = "_S_LTC_3"
        Me._S_LTC_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_LTC_3.Size = New System.Drawing.Size(13, 13)
        Me._S_LTC_3.TabIndex = 75
        Me._S_LTC_3.Visible = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(584, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(56, 16)
        Me.Label9.TabIndex = 76
        Me.Label9.Text = "轴状态字"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(642, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(56, 16)
        Me.Label10.TabIndex = 77
        Me.Label10.Text = "RENV2"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_TextOption_0
        '
        Me._TextOption_0.AcceptsReturn = True
        Me._TextOption_0.BackColor = System.Drawing.SystemColors.Window
        Me._TextOption_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TextOption_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextOption.SetIndex(Me._TextOption_0, CType(0, Short))
        Me._TextOption_0.Location = New System.Drawing.Point(584, 34)
        Me._TextOption_0.MaxLength = 0
        Me._TextOption_0.Name = "_TextOption_0"
        Me._TextOption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TextOption_0.Size = New System.Drawing.Size(54, 18)
        Me._TextOption_0.TabIndex = 78
        Me._TextOption_0.Text = "0"
        '
        '_TextRenv2_0
        '
        Me._TextRenv2_0.AcceptsReturn = True
        Me._TextRenv2_0.BackColor = System.Drawing.SystemColors.Window
        Me._TextRenv2_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TextRenv2_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextRenv2.SetIndex(Me._TextRenv2_0, CType(0, Short))
        Me._TextRenv2_0.Location = New System.Drawing.Point(642, 34)
        Me._TextRenv2_0.MaxLength = 0
        Me._TextRenv2_0.Name = "_TextRenv2_0"
        Me._TextRenv2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TextRenv2_0.Size = New System.Drawing.Size(54, 18)
        Me._TextRenv2_0.TabIndex = 79
        Me._TextRenv2_0.Text = "0"
        '
        '_TextOption_1
        '
        Me._TextOption_1.AcceptsReturn = True
        Me._TextOption_1.BackColor = System.Drawing.SystemColors.Window
        Me._TextOption_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TextOption_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextOption.SetIndex(Me._TextOption_1, CType(1, Short))
        Me._TextOption_1.Location = New System.Drawing.Point(584, 56)
        Me._TextOption_1.MaxLength = 0
        Me._TextOption_1.Name = "_TextOption_1"
        Me._TextOption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TextOption_1.Size = New System.Drawing.Size(54, 18)
        Me._TextOption_1.TabIndex = 80
        Me._TextOption_1.Text = "0"
        '
        '_TextRenv2_1
        '
        Me._TextRenv2_1.AcceptsReturn = True
        Me._TextRenv2_1.BackColor = System.Drawing.SystemColors.Window
        Me._TextRenv2_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TextRenv2_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextRenv2.SetIndex(Me._TextRenv2_1, CType(1, Short))
        Me._TextRenv2_1.Location = New System.Drawing.Point(642, 56)
        Me._TextRenv2_1.MaxLength = 0
        Me._TextRenv2_1.Name = "_TextRenv2_1"
        Me._TextRenv2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TextRenv2_1.Size = New System.Drawing.Size(54, 18)
        Me._TextRenv2_1.TabIndex = 81
        Me._TextRenv2_1.Text = "0"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Frame4.Controls.Add(Me.Label3)
        Me.Frame4.Controls.Add(Me.S_CSD)
        Me.Frame4.Controls.Add(Me.Label4)
        Me.Frame4.Controls.Add(Me.S_CSTA)
        Me.Frame4.Controls.Add(Me.Label5)
        Me.Frame4.Controls.Add(Me.S_CSTP)
        Me.Frame4.Controls.Add(Me.Label6)
        Me.Frame4.Controls.Add(Me.S_CEMG)
        Me.Frame4.Controls.Add(Me.Shape1)
        Me.Frame4.Controls.Add(Me.Label7)
        Me.Frame4.Controls.Add(Me.Shape2)
        Me.Frame4.Controls.Add(Me.Label8)
        Me.Frame4.Controls.Add(Me.Shape4)
        Me.Frame4.Controls.Add(Me.Shape5)
        Me.Frame4.Controls.Add(Me.Shape6)
        Me.Frame4.Location = New System.Drawing.Point(8, 98)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(704, 26)
        Me.Frame4.TabIndex = 82
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(4, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 83
        Me.Label3.Text = "CSD"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'S_CSD
        '
        Me.S_CSD.BackColor = System.Drawing.Color.Lime
        Me.S_CSD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.S_CSD.Cursor = System.Windows.Forms.Cursors.Default
        Me.S_CSD.ForeColor = System.Drawing.Color.Black
        Me.S_CSD.Location = New System.Drawing.Point(46, 6)
        Me.S_CSD.Name = "S_CSD"
        Me.S_CSD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.S_CSD.Size = New System.Drawing.Size(13, 13)
        Me.S_CSD.TabIndex = 84
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(76, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 85
        Me.Label4.Text = "CSTA"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'S_CSTA
        '
        Me.S_CSTA.BackColor = System.Drawing.Color.Lime
        Me.S_CSTA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.S_CSTA.Cursor = System.Windows.Forms.Cursors.Default
        Me.S_CSTA.ForeColor = System.Drawing.Color.Black
        Me.S_CSTA.Location = New System.Drawing.Point(118, 6)
        Me.S_CSTA.Name = "S_CSTA"
        Me.S_CSTA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.S_CSTA.Size = New System.Drawing.Size(13, 13)
        Me.S_CSTA.TabIndex = 86
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(148, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TabIndex = 87
        Me.Label5.Text = "CSTP"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'S_CSTP
        '
        Me.S_CSTP.BackColor = System.Drawing.Color.Lime
        Me.S_CSTP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.S_CSTP.Cursor = System.Windows.Forms.Cursors.Default
        Me.S_CSTP.ForeColor = System.Drawing.Color.Black
        Me.S_CSTP.Location = New System.Drawing.Point(190, 6)
        Me.S_CSTP.Name = "S_CSTP"
        Me.S_CSTP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.S_CSTP.Size = New System.Drawing.Size(13, 13)
        Me.S_CSTP.TabIndex = 88
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(220, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 89
        Me.Label6.Text = "CEMG"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'S_CEMG
        '
        Me.S_CEMG.BackColor = System.Drawing.Color.Lime
        Me.S_CEMG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.S_CEMG.Cursor = System.Windows.Forms.Cursors.Default
        Me.S_CEMG.ForeColor = System.Drawing.Color.Black
        Me.S_CEMG.Location = New System.Drawing.Point(262, 6)
        Me.S_CEMG.Name = "S_CEMG"
        Me.S_CEMG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.S_CEMG.Size = New System.Drawing.Size(13, 13)
        Me.S_CEMG.TabIndex = 90
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.Color.Lime
        Me.Shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Shape1.ForeColor = System.Drawing.Color.Black
        Me.Shape1.Location = New System.Drawing.Point(540, 6)
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Shape1.Size = New System.Drawing.Size(13, 13)
        Me.Shape1.TabIndex = 91
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(556, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(60, 16)
        Me.Label7.TabIndex = 92
        Me.Label7.Text = "信号为0"
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.Red
        Me.Shape2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Shape2.ForeColor = System.Drawing.Color.Black
        Me.Shape2.Location = New System.Drawing.Point(620, 6)
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Shape2.Size = New System.Drawing.Size(13, 13)
        Me.Shape2.TabIndex = 93
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(636, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(60, 16)
        Me.Label8.TabIndex = 94
        Me.Label8.Text = "信号为1"
        '
        'Shape4
        '
        Me.Shape4.BackColor = System.Drawing.Color.Lime
        Me.Shape4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Shape4.ForeColor = System.Drawing.Color.Black
        Me.Shape4.Location = New System.Drawing.Point(300, 6)
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Shape4.Size = New System.Drawing.Size(13, 13)
        Me.Shape4.TabIndex = 95
        Me.Shape4.Visible = False
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.Lime
        Me.Shape5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Shape5.ForeColor = System.Drawing.Color.Black
        Me.Shape5.Location = New System.Drawing.Point(316, 6)
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Shape5.Size = New System.Drawing.Size(13, 13)
        Me.Shape5.TabIndex = 96
        Me.Shape5.Visible = False
        '
        'Shape6
        '
        Me.Shape6.BackColor = System.Drawing.Color.Lime
        Me.Shape6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Shape6.ForeColor = System.Drawing.Color.Black
        Me.Shape6.Location = New System.Drawing.Point(332, 6)
        Me.Shape6.Name = "Shape6"
        Me.Shape6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Shape6.Size = New System.Drawing.Size(13, 13)
        Me.Shape6.TabIndex = 97
        Me.Shape6.Visible = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me._Label2_0)
        Me.Frame2.Controls.Add(Me._S_InputNo_0)
        Me.Frame2.Controls.Add(Me._Label2_1)
        Me.Frame2.Controls.Add(Me._S_InputNo_1)
        Me.Frame2.Controls.Add(Me._Label2_2)
        Me.Frame2.Controls.Add(Me._S_InputNo_2)
        Me.Frame2.Controls.Add(Me._Label2_3)
        Me.Frame2.Controls.Add(Me._S_InputNo_3)
        Me.Frame2.Controls.Add(Me._Label2_4)
        Me.Frame2.Controls.Add(Me._S_InputNo_4)
        Me.Frame2.Controls.Add(Me._Label2_5)
        Me.Frame2.Controls.Add(Me._S_InputNo_5)
        Me.Frame2.Controls.Add(Me._Label2_6)
        Me.Frame2.Controls.Add(Me._S_InputNo_6)
        Me.Frame2.Controls.Add(Me._Label2_7)
        Me.Frame2.Controls.Add(Me._S_InputNo_7)
        Me.Frame2.Controls.Add(Me._Label2_8)
        Me.Frame2.Controls.Add(Me._S_InputNo_8)
        Me.Frame2.Controls.Add(Me._Label2_9)
        Me.Frame2.Controls.Add(Me._S_InputNo_9)
        Me.Frame2.Controls.Add(Me._Label2_10)
        Me.Frame2.Controls.Add(Me._S_InputNo_10)
        Me.Frame2.Controls.Add(Me._Label2_11)
        Me.Frame2.Controls.Add(Me._S_InputNo_11)
        Me.Frame2.Controls.Add(Me._Label2_12)
        Me.Frame2.Controls.Add(Me._S_InputNo_12)
        Me.Frame2.Controls.Add(Me._Label2_13)
        Me.Frame2.Controls.Add(Me._S_InputNo_13)
        Me.Frame2.Controls.Add(Me._Label2_14)
        Me.Frame2.Controls.Add(Me._S_InputNo_14)
        Me.Frame2.Controls.Add(Me._Label2_15)
        Me.Frame2.Controls.Add(Me._S_InputNo_15)
        Me.Frame2.Controls.Add(Me._Label2_16)
        Me.Frame2.Controls.Add(Me._S_InputNo_16)
        Me.Frame2.Controls.Add(Me._Label2_17)
        Me.Frame2.Controls.Add(Me._S_InputNo_17)
        Me.Frame2.Controls.Add(Me._Label2_18)
        Me.Frame2.Controls.Add(Me._S_InputNo_18)
        Me.Frame2.Controls.Add(Me._Label2_19)
        Me.Frame2.Controls.Add(Me._S_InputNo_19)
        Me.Frame2.Controls.Add(Me.Label11)
        Me.Frame2.Controls.Add(Me.TextState)
        Me.Frame2.ForeColor = System.Drawing.Color.Blue
        Me.Frame2.Location = New System.Drawing.Point(8, 130)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(704, 64)
        Me.Frame2.TabIndex = 98
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "输入状态"
        '
        '_Label2_0
        '
        Me._Label2_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_0, CType(0, Short))
        Me._Label2_0.Location = New System.Drawing.Point(12, 16)
        Me._Label2_0.Name = "_Label2_0"
        Me._Label2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_0.Size = New System.Drawing.Size(34, 16)
        Me._Label2_0.TabIndex = 99
        Me._Label2_0.Text = "IN1"
        Me._Label2_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_S_InputNo_0
        '
        Me._S_InputNo_0.BackColor = System.Drawing.Color.Lime
        Me._S_InputNo_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_InputNo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_InputNo_0.ForeColor = System.Drawing.Color.Black
        Me.S_InputNo.SetIndex(Me._S_InputNo_0, CType(0, Short))
        Me._S_InputNo_0.Location = New System.Drawing.Point(48, 18)
        Me._S_InputNo_0.Name = "_S_InputNo_0"
        Me._S_InputNo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_InputNo_0.Size = New System.Drawing.Size(13, 13)
        Me._S_InputNo_0.TabIndex = 100
        '
        '_Label2_1
        '
        Me._Label2_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_1, CType(1, Short))
        Me._Label2_1.Location = New System.Drawing.Point(70, 16)
        Me._Label2_1.Name = "_Label2_1"
        Me._Label2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_1.Size = New System.Drawing.Size(34, 16)
        Me._Label2_1.TabIndex = 101
        Me._Label2_1.Text = "IN2"
        Me._Label2_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_S_InputNo_1
        '
        Me._S_InputNo_1.BackColor = System.Drawing.Color.Lime
        Me._S_InputNo_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_InputNo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_InputNo_1.ForeColor = System.Drawing.Color.Black
        Me.S_InputNo.SetIndex(Me._S_InputNo_1, CType(1, Short))
        Me._S_InputNo_1.Location = New System.Drawing.Point(106, 18)
        Me._S_InputNo_1.Name = "_S_InputNo_1"
        Me._S_InputNo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_InputNo_1.Size = New System.Drawing.Size(13, 13)
        Me._S_InputNo_1.TabIndex = 102
        '
        '_Label2_2
        '
        Me._Label2_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_2, CType(2, Short))
        Me._Label2_2.Location = New System.Drawing.Point(128, 16)
        Me._Label2_2.Name = "_Label2_2"
        Me._Label2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_2.Size = New System.Drawing.Size(34, 16)
        Me._Label2_2.TabIndex = 103
        Me._Label2_2.Text = "IN3"
        Me._Label2_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_S_InputNo_2
        '
        Me._S_InputNo_2.BackColor = System.Drawing.Color.Lime
        Me._S_InputNo_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_InputNo_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_InputNo_2.ForeColor = System.Drawing.Color.Black
        Me.S_InputNo.SetIndex(Me._S_InputNo_2, CType(2, Short))
        Me._S_InputNo_2.Location = New System.Drawing.Point(164, 18)
        Me._S_InputNo_2.Name = "_S_InputNo_2"
        Me._S_InputNo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_InputNo_2.Size = New System.Drawing.Size(13, 13)
        Me._S_InputNo_2.TabIndex = 104
        '
        '_Label2_3
        '
        Me._Label2_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_3, CType(3, Short))
        Me._Label2_3.Location = New System.Drawing.Point(186, 16)
        Me._Label2_3.Name = "_Label2_3"
        Me._Label2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_3.Size = New System.Drawing.Size(34, 16)
        Me._Label2_3.TabIndex = 105
        Me._Label2_3.Text = "IN4"
        Me._Label2_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_S_InputNo_3
        '
        Me._S_InputNo_3.BackColor = System.Drawing.Color.Lime
        Me._S_InputNo_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_InputNo_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_InputNo_3.ForeColor = System.Drawing.Color.Black
        Me.S_InputNo.SetIndex(Me._S_InputNo_3, CType(3, Short))
        Me._S_InputNo_3.Location = New System.Drawing.Point(222, 18)
        Me._S_InputNo_3.Name = "_S_InputNo_3"
        Me._S_InputNo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_InputNo_3.Size = New System.Drawing.Size(13, 13)
        Me._S_InputNo_3.TabIndex = 106
        '
        '_Label2_4
        '
        Me._Label2_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_4, CType(4, Short))
        Me._Label2_4.Location = New System.Drawing.Point(244, 16)
        Me._Label2_4.Name = "_Label2_4"
        Me._Label2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_4.Size = New System.Drawing.Size(34, 16)
        Me._Label2_4.TabIndex = 107
        Me._Label2_4.Text = "IN5"
        Me._Label2_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_S_InputNo_4
        '
        Me._S_InputNo_4.BackColor = System.Drawing.Color.Lime
        Me._S_InputNo_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_InputNo_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_InputNo_4.ForeColor = System.Drawing.Color.Black
        Me.S_InputNo.SetIndex(Me._S_InputNo_4, CType(4, Short))
        Me._S_InputNo_4.Location = New System.Drawing.Point(280, 18)
        Me._S_InputNo_4.Name = "_S_InputNo_4"
        Me._S_InputNo_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_InputNo_4.Size = New System.Drawing.Size(13, 13)
        Me._S_InputNo_4.TabIndex = 108
        '
        '_Label2_5
        '
        Me._Label2_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_5, CType(5, Short))
        Me._Label2_5.Location = New System.Drawing.Point(302, 16)
        Me._Label2_5.Name = "_Label2_5"
        Me._Label2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_5.Size = New System.Drawing.Size(34, 16)
        Me._Label2_5.TabIndex = 109
        Me._Label2_5.Text = "IN6"
        Me._Label2_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_S_InputNo_5
        '
        Me._S_InputNo_5.BackColor = System.Drawing.Color.Lime
        Me._S_InputNo_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_InputNo_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_InputNo_5.ForeColor = System.Drawing.Color.Black
        Me.S_InputNo.SetIndex(Me._S_InputNo_5, CType(5, Short))
        Me._S_InputNo_5.Location = New System.Drawing.Point(338, 18)
        Me._S_InputNo_5.Name = "_S_InputNo_5"
        Me._S_InputNo_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_InputNo_5.Size = New System.Drawing.Size(13, 13)
        Me._S_InputNo_5.TabIndex = 110
        '
        '_Label2_6
        '
        Me._Label2_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_6, CType(6, Short))
        Me._Label2_6.Location = New System.Drawing.Point(360, 16)
        Me._Label2_6.Name = "_Label2_6"
        Me._Label2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_6.Size = New System.Drawing.Size(34, 16)
        Me._Label2_6.TabIndex = 111
        Me._Label2_6.Text = "IN7"
        Me._Label2_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_S_InputNo_6
        '
        Me._S_InputNo_6.BackColor = System.Drawing.Color.Lime
        Me._S_InputNo_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_InputNo_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_InputNo_6.ForeColor = System.Drawing.Color.Black
        Me.S_InputNo.SetIndex(Me._S_InputNo_6, CType(6, Short))
        Me._S_InputNo_6.Location = New System.Drawing.Point(396, 18)
        Me._S_InputNo_6.Name = "_S_InputNo_6"
        Me._S_InputNo_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_InputNo_6.Size = New System.Drawing.Size(13, 13)
        Me._S_InputNo_6.TabIndex = 112
        '
        '_Label2_7
        '
        Me._Label2_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_7, CType(7, Short))
        Me._Label2_7.Location = New System.Drawing.Point(418, 16)
        Me._Label2_7.Name = "_Label2_7"
        Me._Label2_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_7.Size = New System.Drawing.Size(34, 16)
        Me._Label2_7.TabIndex = 113
        Me._Label2_7.Text = "IN8"
        Me._Label2_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_S_InputNo_7
        '
        Me._S_InputNo_7.BackColor = System.Drawing.Color.Lime
        Me._S_InputNo_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_InputNo_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_InputNo_7.ForeColor = System.Drawing.Color.Black
        Me.S_InputNo.SetIndex(Me._S_InputNo_7, CType(7, Short))
        Me._S_InputNo_7.Location = New System.Drawing.Point(454, 18)
        Me._S_InputNo_7.Name = "_S_InputNo_7"
        Me._S_InputNo_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_InputNo_7.Size = New System.Drawing.Size(13, 13)
        Me._S_InputNo_7.TabIndex = 114
        '
        '_Label2_8
        '
        Me._Label2_8.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_8, CType(8, Short))
        Me._Label2_8.Location = New System.Drawing.Point(476, 16)
        Me._Label2_8.Name = "_Label2_8"
        Me._Label2_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_8.Size = New System.Drawing.Size(34, 16)
        Me._Label2_8.TabIndex = 115
        Me._Label2_8.Text = "IN9"
        Me._Label2_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_S_InputNo_8
        '
        Me._S_InputNo_8.BackColor = System.Drawing.Color.Lime
        Me._S_InputNo_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_InputNo_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_InputNo_8.ForeColor = System.Drawing.Color.Black
        Me.S_InputNo.SetIndex(Me._S_InputNo_8, CType(8, Short))
        Me._S_InputNo_8.Location = New System.Drawing.Point(512, 18)
        Me._S_InputNo_8.Name = "_S_InputNo_8"
        Me._S_InputNo_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_InputNo_8.Size = New System.Drawing.Size(13, 13)
        Me._S_InputNo_8.TabIndex = 116
        '
        '_Label2_9
        '
        Me._Label2_9.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_9, CType(9, Short))
        Me._Label2_9.Location = New System.Drawing.Point(534, 16)
        Me._Label2_9.Name = "_Label2_9"
        Me._Label2_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_9.Size = New System.Drawing.Size(34, 16)
        Me._Label2_9.TabIndex = 117
        Me._Label2_9.Text = "IN10"
        Me._Label2_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_S_InputNo_9
        '
        Me._S_InputNo_9.BackColor = System.Drawing.Color.Lime
        Me._S_InputNo_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_InputNo_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_InputNo_9.ForeColor = System.Drawing.Color.Black
        Me.S_InputNo.SetIndex(Me._S_InputNo_9, CType(9, Short))
        Me._S_InputNo_9.Location = New System.Drawing.Point(570, 18)
        Me._S_InputNo_9.Name = "_S_InputNo_9"
        Me._S_InputNo_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_InputNo_9.Size = New System.Drawing.Size(13, 13)
        Me._S_InputNo_9.TabIndex = 118
        '
        '_Label2_10
        '
        Me._Label2_10.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_10, CType(10, Short))
        Me._Label2_10.Location = New System.Drawing.Point(12, 38)
        Me._Label2_10.Name = "_Label2_10"
        Me._Label2_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_10.Size = New System.Drawing.Size(34, 16)
        Me._Label2_10.TabIndex = 119
        Me._Label2_10.Text = "IN11"
        Me._Label2_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_S_InputNo_10
        '
        Me._S_InputNo_10.BackColor = System.Drawing.Color.Lime
        Me._S_InputNo_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_InputNo_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_InputNo_10.ForeColor = System.Drawing.Color.Black
        Me.S_InputNo.SetIndex(Me._S_InputNo_10, CType(10, Short))
        Me._S_InputNo_10.Location = New System.Drawing.Point(48, 40)
        Me._S_InputNo_10.Name = "_S_InputNo_10"
        Me._S_InputNo_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_InputNo_10.Size = New System.Drawing.Size(13, 13)
        Me._S_InputNo_10.TabIndex = 120
        '
        '_Label2_11
        '
        Me._Label2_11.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_11, CType(11, Short))
        Me._Label2_11.Location = New System.Drawing.Point(70, 38)
        Me._Label2_11.Name = "_Label2_11"
        Me._Label2_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_11.Size = New System.Drawing.Size(34, 16)
        Me._Label2_11.TabIndex = 121
        Me._Label2_11.Text = "IN12"
        Me._Label2_11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_S_InputNo_11
        '
        Me._S_InputNo_11.BackColor = System.Drawing.Color.Lime
        Me._S_InputNo_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_InputNo_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_InputNo_11.ForeColor = System.Drawing.Color.Black
        Me.S_InputNo.SetIndex(Me._S_InputNo_11, CType(11, Short))
        Me._S_InputNo_11.Location = New System.Drawing.Point(106, 40)
        Me._S_InputNo_11.Name = "_S_InputNo_11"
        Me._S_InputNo_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_InputNo_11.Size = New System.Drawing.Size(13, 13)
        Me._S_InputNo_11.TabIndex = 122
        '
        '_Label2_12
        '
        Me._Label2_12.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_12, CType(12, Short))
        Me._Label2_12.Location = New System.Drawing.Point(128, 38)
        Me._Label2_12.Name = "_Label2_12"
        Me._Label2_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_12.Size = New System.Drawing.Size(34, 16)
        Me._Label2_12.TabIndex = 123
        Me._Label2_12.Text = "IN13"
        Me._Label2_12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_S_InputNo_12
        '
        Me._S_InputNo_12.BackColor = System.Drawing.Color.Lime
        Me._S_InputNo_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_InputNo_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_InputNo_12.ForeColor = System.Drawing.Color.Black
        Me.S_InputNo.SetIndex(Me._S_InputNo_12, CType(12, Short))
        Me._S_InputNo_12.Location = New System.Drawing.Point(164, 40)
        Me._S_InputNo_12.Name = "_S_InputNo_12"
        Me._S_InputNo_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_InputNo_12.Size = New System.Drawing.Size(13, 13)
        Me._S_InputNo_12.TabIndex = 124
        '
        '_Label2_13
        '
        Me._Label2_13.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_13, CType(13, Short))
        Me._Label2_13.Location = New System.Drawing.Point(186, 38)
        Me._Label2_13.Name = "_Label2_13"
        Me._Label2_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_13.Size = New System.Drawing.Size(34, 16)
        Me._Label2_13.TabIndex = 125
        Me._Label2_13.Text = "IN14"
        Me._Label2_13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_S_InputNo_13
        '
        Me._S_InputNo_13.BackColor = System.Drawing.Color.Lime
        Me._S_InputNo_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_InputNo_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_InputNo_13.ForeColor = System.Drawing.Color.Black
        Me.S_InputNo.SetIndex(Me._S_InputNo_13, CType(13, Short))
        Me._S_InputNo_13.Location = New System.Drawing.Point(222, 40)
        Me._S_InputNo_13.Name = "_S_InputNo_13"
        Me._S_InputNo_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_InputNo_13.Size = New System.Drawing.Size(13, 13)
        Me._S_InputNo_13.TabIndex = 126
        '
        '_Label2_14
        '
        Me._Label2_14.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_14, CType(14, Short))
        Me._Label2_14.Location = New System.Drawing.Point(244, 38)
        Me._Label2_14.Name = "_Label2_14"
        Me._Label2_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_14.Size = New System.Drawing.Size(34, 16)
        Me._Label2_14.TabIndex = 127
        Me._Label2_14.Text = "IN15"
        Me._Label2_14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_S_InputNo_14
        '
        Me._S_InputNo_14.BackColor = System.Drawing.Color.Lime
        Me._S_InputNo_14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_InputNo_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_InputNo_14.ForeColor = System.Drawing.Color.Black
        Me.S_InputNo.SetIndex(Me._S_InputNo_14, CType(14, Short))
        Me._S_InputNo_14.Location = New System.Drawing.Point(280, 40)
        Me._S_InputNo_14.Name = "_S_InputNo_14"
        Me._S_InputNo_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_InputNo_14.Size = New System.Drawing.Size(13, 13)
        Me._S_InputNo_14.TabIndex = 128
        '
        '_Label2_15
        '
        Me._Label2_15.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_15, CType(15, Short))
        Me._Label2_15.Location = New System.Drawing.Point(302, 38)
        Me._Label2_15.Name = "_Label2_15"
        Me._Label2_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_15.Size = New System.Drawing.Size(34, 16)
        Me._Label2_15.TabIndex = 129
        Me._Label2_15.Text = "IN16"
        Me._Label2_15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_S_InputNo_15
        '
        Me._S_InputNo_15.BackColor = System.Drawing.Color.Lime
        Me._S_InputNo_15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_InputNo_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_InputNo_15.ForeColor = System.Drawing.Color.Black
        Me.S_InputNo.SetIndex(Me._S_InputNo_15, CType(15, Short))
        Me._S_InputNo_15.Location = New System.Drawing.Point(338, 40)
        Me._S_InputNo_15.Name = "_S_InputNo_15"
        Me._S_InputNo_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_InputNo_15.Size = New System.Drawing.Size(13, 13)
        Me._S_InputNo_15.TabIndex = 130
        '
        '_Label2_16
        '
        Me._Label2_16.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_16, CType(16, Short))
        Me._Label2_16.Location = New System.Drawing.Point(360, 38)
        Me._Label2_16.Name = "_Label2_16"
        Me._Label2_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_16.Size = New System.Drawing.Size(34, 16)
        Me._Label2_16.TabIndex = 131
        Me._Label2_16.Text = "IN17"
        Me._Label2_16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_S_InputNo_16
        '
        Me._S_InputNo_16.BackColor = System.Drawing.Color.Lime
        Me._S_InputNo_16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_InputNo_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_InputNo_16.ForeColor = System.Drawing.Color.Black
        Me.S_InputNo.SetIndex(Me._S_InputNo_16, CType(16, Short))
        Me._S_InputNo_16.Location = New System.Drawing.Point(396, 40)
        Me._S_InputNo_16.Name = "_S_InputNo_16"
        Me._S_InputNo_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_InputNo_16.Size = New System.Drawing.Size(13, 13)
        Me._S_InputNo_16.TabIndex = 132
        '
        '_Label2_17
        '
        Me._Label2_17.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_17, CType(17, Short))
        Me._Label2_17.Location = New System.Drawing.Point(418, 38)
        Me._Label2_17.Name = "_Label2_17"
        Me._Label2_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_17.Size = New System.Drawing.Size(34, 16)
        Me._Label2_17.TabIndex = 133
        Me._Label2_17.Text = "IN18"
        Me._Label2_17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_S_InputNo_17
        '
        Me._S_InputNo_17.BackColor = System.Drawing.Color.Lime
        Me._S_InputNo_17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_InputNo_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_InputNo_17.ForeColor = System.Drawing.Color.Black
        Me.S_InputNo.SetIndex(Me._S_InputNo_17, CType(17, Short))
        Me._S_InputNo_17.Location = New System.Drawing.Point(454, 40)
        Me._S_InputNo_17.Name = "_S_InputNo_17"
        Me._S_InputNo_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_InputNo_17.Size = New System.Drawing.Size(13, 13)
        Me._S_InputNo_17.TabIndex = 134
        '
        '_Label2_18
        '
        Me._Label2_18.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_18, CType(18, Short))
        Me._Label2_18.Location = New System.Drawing.Point(476, 38)
        Me._Label2_18.Name = "_Label2_18"
        Me._Label2_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_18.Size = New System.Drawing.Size(34, 16)
        Me._Label2_18.TabIndex = 135
        Me._Label2_18.Text = "IN19"
        Me._Label2_18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_S_InputNo_18
        '
        Me._S_InputNo_18.BackColor = System.Drawing.Color.Lime
        Me._S_InputNo_18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_InputNo_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_InputNo_18.ForeColor = System.Drawing.Color.Black
        Me.S_InputNo.SetIndex(Me._S_InputNo_18, CType(18, Short))
        Me._S_InputNo_18.Location = New System.Drawing.Point(512, 40)
        Me._S_InputNo_18.Name = "_S_InputNo_18"
        Me._S_InputNo_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_InputNo_18.Size = New System.Drawing.Size(13, 13)
        Me._S_InputNo_18.TabIndex = 136
        '
        '_Label2_19
        '
        Me._Label2_19.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_19, CType(19, Short))
        Me._Label2_19.Location = New System.Drawing.Point(534, 38)
        Me._Label2_19.Name = "_Label2_19"
        Me._Label2_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_19.Size = New System.Drawing.Size(34, 16)
        Me._Label2_19.TabIndex = 137
        Me._Label2_19.Text = "IN20"
        Me._Label2_19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_S_InputNo_19
        '
        Me._S_InputNo_19.BackColor = System.Drawing.Color.Lime
        Me._S_InputNo_19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_InputNo_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_InputNo_19.ForeColor = System.Drawing.Color.Black
        Me.S_InputNo.SetIndex(Me._S_InputNo_19, CType(19, Short))
        Me._S_InputNo_19.Location = New System.Drawing.Point(570, 40)
        Me._S_InputNo_19.Name = "_S_InputNo_19"
        Me._S_InputNo_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_InputNo_19.Size = New System.Drawing.Size(13, 13)
        Me._S_InputNo_19.TabIndex = 138
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(620, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(76, 16)
        Me.Label11.TabIndex = 139
        Me.Label11.Text = "输入口(hex)"
        '
        'TextState
        '
        Me.TextState.AcceptsReturn = True
        Me.TextState.BackColor = System.Drawing.SystemColors.Window
        Me.TextState.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextState.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextState.Location = New System.Drawing.Point(620, 34)
        Me.TextState.MaxLength = 0
        Me.TextState.Name = "TextState"
        Me.TextState.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextState.Size = New System.Drawing.Size(76, 18)
        Me.TextState.TabIndex = 140
        Me.TextState.Text = "0"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me._CB_OutNo_0)
        Me.Frame3.Controls.Add(Me._S_OutputNo_0)
        Me.Frame3.Controls.Add(Me._CB_OutNo_1)
        Me.Frame3.Controls.Add(Me._S_OutputNo_1)
        Me.Frame3.Controls.Add(Me._CB_OutNo_2)
        Me.Frame3.Controls.Add(Me._S_OutputNo_2)
        Me.Frame3.Controls.Add(Me._CB_OutNo_3)
        Me.Frame3.Controls.Add(Me._S_OutputNo_3)
        Me.Frame3.Controls.Add(Me._CB_OutNo_4)
        Me.Frame3.Controls.Add(Me._S_OutputNo_4)
        Me.Frame3.Controls.Add(Me._CB_OutNo_5)
        Me.Frame3.Controls.Add(Me._S_OutputNo_5)
        Me.Frame3.Controls.Add(Me._CB_OutNo_6)
        Me.Frame3.Controls.Add(Me._S_OutputNo_6)
        Me.Frame3.Controls.Add(Me._CB_OutNo_7)
        Me.Frame3.Controls.Add(Me._S_OutputNo_7)
        Me.Frame3.Controls.Add(Me._CB_OutNo_8)
        Me.Frame3.Controls.Add(Me._S_OutputNo_8)
        Me.Frame3.Controls.Add(Me._CB_OutNo_9)
        Me.Frame3.Controls.Add(Me._S_OutputNo_9)
        Me.Frame3.Controls.Add(Me._CB_OutNo_10)
        Me.Frame3.Controls.Add(Me._S_OutputNo_10)
        Me.Frame3.Controls.Add(Me._CB_OutNo_11)
        Me.Frame3.Controls.Add(Me._S_OutputNo_11)
        Me.Frame3.Controls.Add(Me._CB_OutNo_12)
        Me.Frame3.Controls.Add(Me._S_OutputNo_12)
        Me.Frame3.Controls.Add(Me._CB_OutNo_13)
        Me.Frame3.Controls.Add(Me._S_OutputNo_13)
        Me.Frame3.Controls.Add(Me._CB_OutNo_14)
        Me.Frame3.Controls.Add(Me._S_OutputNo_14)
        Me.Frame3.Controls.Add(Me._CB_OutNo_15)
        Me.Frame3.Controls.Add(Me._S_OutputNo_15)
        Me.Frame3.Controls.Add(Me._CB_OutNo_16)
        Me.Frame3.Controls.Add(Me._S_OutputNo_16)
        Me.Frame3.Controls.Add(Me._CB_OutNo_17)
        Me.Frame3.Controls.Add(Me._S_OutputNo_17)
        Me.Frame3.Controls.Add(Me._CB_OutNo_18)
        Me.Frame3.Controls.Add(Me._S_OutputNo_18)
        Me.Frame3.Controls.Add(Me._CB_OutNo_19)
        Me.Frame3.Controls.Add(Me._S_OutputNo_19)
        Me.Frame3.Controls.Add(Me.Label15)
        Me.Frame3.Controls.Add(Me.CommandOn)
        Me.Frame3.Controls.Add(Me.CmdOFF)
        Me.Frame3.Controls.Add(Me.Label12)
        Me.Frame3.Controls.Add(Me.TextOutState)
        Me.Frame3.ForeColor = System.Drawing.Color.Blue
        Me.Frame3.Location = New System.Drawing.Point(8, 200)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(704, 134)
        Me.Frame3.TabIndex = 141
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "输出状态"
        '
        '_CB_OutNo_0
        '
        Me._CB_OutNo_0.BackColor = System.Drawing.SystemColors.Control
        Me._CB_OutNo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._CB_OutNo_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_OutNo.SetIndex(Me._CB_OutNo_0, CType(0, Short))
        Me._CB_OutNo_0.Location = New System.Drawing.Point(12, 34)
        Me._CB_OutNo_0.Name = "_CB_OutNo_0"
        Me._CB_OutNo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CB_OutNo_0.Size = New System.Drawing.Size(52, 22)
        Me._CB_OutNo_0.TabIndex = 142
        Me._CB_OutNo_0.Text = "OUT1"
        Me._CB_OutNo_0.UseVisualStyleBackColor = False
        '
        '_S_OutputNo_0
        '
        Me._S_OutputNo_0.BackColor = System.Drawing.Color.Lime
        Me._S_OutputNo_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_OutputNo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_OutputNo_0.ForeColor = System.Drawing.Color.Black
        Me.S_OutputNo.SetIndex(Me._S_OutputNo_0, CType(0, Short))
        Me._S_OutputNo_0.Location = New System.Drawing.Point(32, 18)
        Me._S_OutputNo_0.Name = "_S_OutputNo_0"
        Me._S_OutputNo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_OutputNo_0.Size = New System.Drawing.Size(13, 13)
        Me._S_OutputNo_0.TabIndex = 143
        '
        '_CB_OutNo_1
        '
        Me._CB_OutNo_1.BackColor = System.Drawing.SystemColors.Control
        Me._CB_OutNo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._CB_OutNo_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_OutNo.SetIndex(Me._CB_OutNo_1, CType(1, Short))
        Me._CB_OutNo_1.Location = New System.Drawing.Point(72, 34)
        Me._CB_OutNo_1.Name = "_CB_OutNo_1"
        Me._CB_OutNo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CB_OutNo_1.Size = New System.Drawing.Size(52, 22)
        Me._CB_OutNo_1.TabIndex = 144
        Me._CB_OutNo_1.Text = "OUT2"
        Me._CB_OutNo_1.UseVisualStyleBackColor = False
        '
        '_S_OutputNo_1
        '
        Me._S_OutputNo_1.BackColor = System.Drawing.Color.Lime
        Me._S_OutputNo_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_OutputNo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_OutputNo_1.ForeColor = System.Drawing.Color.Black
        Me.S_OutputNo.SetIndex(Me._S_OutputNo_1, CType(1, Short))
        Me._S_OutputNo_1.Location = New System.Drawing.Point(92, 18)
        Me._S_OutputNo_1.Name = "_S_OutputNo_1"
        Me._S_OutputNo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_OutputNo_1.Size = New System.Drawing.Size(13, 13)
        Me._S_OutputNo_1.TabIndex = 145
        '
        '_CB_OutNo_2
        '
        Me._CB_OutNo_2.BackColor = System.Drawing.SystemColors.Control
        Me._CB_OutNo_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._CB_OutNo_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_OutNo.SetIndex(Me._CB_OutNo_2, CType(2, Short))
        Me._CB_OutNo_2.Location = New System.Drawing.Point(132, 34)
        Me._CB_OutNo_2.Name = "_CB_OutNo_2"
        Me._CB_OutNo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CB_OutNo_2.Size = New System.Drawing.Size(52, 22)
        Me._CB_OutNo_2.TabIndex = 146
        Me._CB_OutNo_2.Text = "OUT3"
        Me._CB_OutNo_2.UseVisualStyleBackColor = False
        '
        '_S_OutputNo_2
        '
        Me._S_OutputNo_2.BackColor = System.Drawing.Color.Lime
        Me._S_OutputNo_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_OutputNo_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_OutputNo_2.ForeColor = System.Drawing.Color.Black
        Me.S_OutputNo.SetIndex(Me._S_OutputNo_2, CType(2, Short))
        Me._S_OutputNo_2.Location = New System.Drawing.Point(152, 18)
        Me._S_OutputNo_2.Name = "_S_OutputNo_2"
        Me._S_OutputNo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_OutputNo_2.Size = New System.Drawing.Size(13, 13)
        Me._S_OutputNo_2.TabIndex = 147
        '
        '_CB_OutNo_3
        '
        Me._CB_OutNo_3.BackColor = System.Drawing.SystemColors.Control
        Me._CB_OutNo_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._CB_OutNo_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_OutNo.SetIndex(Me._CB_OutNo_3, CType(3, Short))
        Me._CB_OutNo_3.Location = New System.Drawing.Point(192, 34)
        Me._CB_OutNo_3.Name = "_CB_OutNo_3"
        Me._CB_OutNo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CB_OutNo_3.Size = New System.Drawing.Size(52, 22)
        Me._CB_OutNo_3.TabIndex = 148
        Me._CB_OutNo_3.Text = "OUT4"
        Me._CB_OutNo_3.UseVisualStyleBackColor = False
        '
        '_S_OutputNo_3
        '
        Me._S_OutputNo_3.BackColor = System.Drawing.Color.Lime
        Me._S_OutputNo_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_OutputNo_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_OutputNo_3.ForeColor = System.Drawing.Color.Black
        Me.S_OutputNo.SetIndex(Me._S_OutputNo_3, CType(3, Short))
        Me._S_OutputNo_3.Location = New System.Drawing.Point(212, 18)
        Me._S_OutputNo_3.Name = "_S_OutputNo_3"
        Me._S_OutputNo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_OutputNo_3.Size = New System.Drawing.Size(13, 13)
        Me._S_OutputNo_3.TabIndex = 149
        '
        '_CB_OutNo_4
        '
        Me._CB_OutNo_4.BackColor = System.Drawing.SystemColors.Control
        Me._CB_OutNo_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._CB_OutNo_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_OutNo.SetIndex(Me._CB_OutNo_4, CType(4, Short))
        Me._CB_OutNo_4.Location = New System.Drawing.Point(252, 34)
        Me._CB_OutNo_4.Name = "_CB_OutNo_4"
        Me._CB_OutNo_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CB_OutNo_4.Size = New System.Drawing.Size(52, 22)
        Me._CB_OutNo_4.TabIndex = 150
        Me._CB_OutNo_4.Text = "OUT5"
        Me._CB_OutNo_4.UseVisualStyleBackColor = False
        '
        '_S_OutputNo_4
        '
        Me._S_OutputNo_4.BackColor = System.Drawing.Color.Lime
        Me._S_OutputNo_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_OutputNo_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_OutputNo_4.ForeColor = System.Drawing.Color.Black
        Me.S_OutputNo.SetIndex(Me._S_OutputNo_4, CType(4, Short))
        Me._S_OutputNo_4.Location = New System.Drawing.Point(272, 18)
        Me._S_OutputNo_4.Name = "_S_OutputNo_4"
        Me._S_OutputNo_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_OutputNo_4.Size = New System.Drawing.Size(13, 13)
        Me._S_OutputNo_4.TabIndex = 151
        '
        '_CB_OutNo_5
        '
        Me._CB_OutNo_5.BackColor = System.Drawing.SystemColors.Control
        Me._CB_OutNo_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._CB_OutNo_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_OutNo.SetIndex(Me._CB_OutNo_5, CType(5, Short))
        Me._CB_OutNo_5.Location = New System.Drawing.Point(312, 34)
        Me._CB_OutNo_5.Name = "_CB_OutNo_5"
        Me._CB_OutNo_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CB_OutNo_5.Size = New System.Drawing.Size(52, 22)
        Me._CB_OutNo_5.TabIndex = 152
        Me._CB_OutNo_5.Text = "OUT6"
        Me._CB_OutNo_5.UseVisualStyleBackColor = False
        '
        '_S_OutputNo_5
        '
        Me._S_OutputNo_5.BackColor = System.Drawing.Color.Lime
        Me._S_OutputNo_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_OutputNo_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_OutputNo_5.ForeColor = System.Drawing.Color.Black
        Me.S_OutputNo.SetIndex(Me._S_OutputNo_5, CType(5, Short))
        Me._S_OutputNo_5.Location = New System.Drawing.Point(332, 18)
        Me._S_OutputNo_5.Name = "_S_OutputNo_5"
        Me._S_OutputNo_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_OutputNo_5.Size = New System.Drawing.Size(13, 13)
        Me._S_OutputNo_5.TabIndex = 153
        '
        '_CB_OutNo_6
        '
        Me._CB_OutNo_6.BackColor = System.Drawing.SystemColors.Control
        Me._CB_OutNo_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._CB_OutNo_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_OutNo.SetIndex(Me._CB_OutNo_6, CType(6, Short))
        Me._CB_OutNo_6.Location = New System.Drawing.Point(372, 34)
        Me._CB_OutNo_6.Name = "_CB_OutNo_6"
        Me._CB_OutNo_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CB_OutNo_6.Size = New System.Drawing.Size(52, 22)
        Me._CB_OutNo_6.TabIndex = 154
        Me._CB_OutNo_6.Text = "OUT7"
        Me._CB_OutNo_6.UseVisualStyleBackColor = False
        '
        '_S_OutputNo_6
        '
        Me._S_OutputNo_6.BackColor = System.Drawing.Color.Lime
        Me._S_OutputNo_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_OutputNo_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_OutputNo_6.ForeColor = System.Drawing.Color.Black
        Me.S_OutputNo.SetIndex(Me._S_OutputNo_6, CType(6, Short))
        Me._S_OutputNo_6.Location = New System.Drawing.Point(392, 18)
        Me._S_OutputNo_6.Name = "_S_OutputNo_6"
        Me._S_OutputNo_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_OutputNo_6.Size = New System.Drawing.Size(13, 13)
        Me._S_OutputNo_6.TabIndex = 155
        '
        '_CB_OutNo_7
        '
        Me._CB_OutNo_7.BackColor = System.Drawing.SystemColors.Control
        Me._CB_OutNo_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._CB_OutNo_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_OutNo.SetIndex(Me._CB_OutNo_7, CType(7, Short))
        Me._CB_OutNo_7.Location = New System.Drawing.Point(432, 34)
        Me._CB_OutNo_7.Name = "_CB_OutNo_7"
        Me._CB_OutNo_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CB_OutNo_7.Size = New System.Drawing.Size(52, 22)
        Me._CB_OutNo_7.TabIndex = 156
        Me._CB_OutNo_7.Text = "OUT8"
        Me._CB_OutNo_7.UseVisualStyleBackColor = False
        '
        '_S_OutputNo_7
        '
        Me._S_OutputNo_7.BackColor = System.Drawing.Color.Lime
        Me._S_OutputNo_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_OutputNo_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_OutputNo_7.ForeColor = System.Drawing.Color.Black
        Me.S_OutputNo.SetIndex(Me._S_OutputNo_7, CType(7, Short))
        Me._S_OutputNo_7.Location = New System.Drawing.Point(452, 18)
        Me._S_OutputNo_7.Name = "_S_OutputNo_7"
        Me._S_OutputNo_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_OutputNo_7.Size = New System.Drawing.Size(13, 13)
        Me._S_OutputNo_7.TabIndex = 157
        '
        '_CB_OutNo_8
        '
        Me._CB_OutNo_8.BackColor = System.Drawing.SystemColors.Control
        Me._CB_OutNo_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._CB_OutNo_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_OutNo.SetIndex(Me._CB_OutNo_8, CType(8, Short))
        Me._CB_OutNo_8.Location = New System.Drawing.Point(492, 34)
        Me._CB_OutNo_8.Name = "_CB_OutNo_8"
        Me._CB_OutNo_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CB_OutNo_8.Size = New System.Drawing.Size(52, 22)
        Me._CB_OutNo_8.TabIndex = 158
        Me._CB_OutNo_8.Text = "OUT9"
        Me._CB_OutNo_8.UseVisualStyleBackColor = False
        '
        '_S_OutputNo_8
        '
        Me._S_OutputNo_8.BackColor = System.Drawing.Color.Lime
        Me._S_OutputNo_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_OutputNo_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_OutputNo_8.ForeColor = System.Drawing.Color.Black
        Me.S_OutputNo.SetIndex(Me._S_OutputNo_8, CType(8, Short))
        Me._S_OutputNo_8.Location = New System.Drawing.Point(512, 18)
        Me._S_OutputNo_8.Name = "_S_OutputNo_8"
        Me._S_OutputNo_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_OutputNo_8.Size = New System.Drawing.Size(13, 13)
        Me._S_OutputNo_8.TabIndex = 159
        '
        '_CB_OutNo_9
        '
        Me._CB_OutNo_9.BackColor = System.Drawing.SystemColors.Control
        Me._CB_OutNo_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._CB_OutNo_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_OutNo.SetIndex(Me._CB_OutNo_9, CType(9, Short))
        Me._CB_OutNo_9.Location = New System.Drawing.Point(552, 34)
        Me._CB_OutNo_9.Name = "_CB_OutNo_9"
        Me._CB_OutNo_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CB_OutNo_9.Size = New System.Drawing.Size(52, 22)
        Me._CB_OutNo_9.TabIndex = 160
        Me._CB_OutNo_9.Text = "OUT10"
        Me._CB_OutNo_9.UseVisualStyleBackColor = False
        '
        '_S_OutputNo_9
        '
        Me._S_OutputNo_9.BackColor = System.Drawing.Color.Lime
        Me._S_OutputNo_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_OutputNo_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_OutputNo_9.ForeColor = System.Drawing.Color.Black
        Me.S_OutputNo.SetIndex(Me._S_OutputNo_9, CType(9, Short))
        Me._S_OutputNo_9.Location = New System.Drawing.Point(572, 18)
        Me._S_OutputNo_9.Name = "_S_OutputNo_9"
        Me._S_OutputNo_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_OutputNo_9.Size = New System.Drawing.Size(13, 13)
        Me._S_OutputNo_9.TabIndex = 161
        '
        '_CB_OutNo_10
        '
        Me._CB_OutNo_10.BackColor = System.Drawing.SystemColors.Control
        Me._CB_OutNo_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._CB_OutNo_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_OutNo.SetIndex(Me._CB_OutNo_10, CType(10, Short))
        Me._CB_OutNo_10.Location = New System.Drawing.Point(12, 76)
        Me._CB_OutNo_10.Name = "_CB_OutNo_10"
        Me._CB_OutNo_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CB_OutNo_10.Size = New System.Drawing.Size(52, 22)
        Me._CB_OutNo_10.TabIndex = 162
        Me._CB_OutNo_10.Text = "OUT11"
        Me._CB_OutNo_10.UseVisualStyleBackColor = False
        '
        '_S_OutputNo_10
        '
        Me._S_OutputNo_10.BackColor = System.Drawing.Color.Lime
        Me._S_OutputNo_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_OutputNo_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_OutputNo_10.ForeColor = System.Drawing.Color.Black
        Me.S_OutputNo.SetIndex(Me._S_OutputNo_10, CType(10, Short))
        Me._S_OutputNo_10.Location = New System.Drawing.Point(32, 60)
        Me._S_OutputNo_10.Name = "_S_OutputNo_10"
        Me._S_OutputNo_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_OutputNo_10.Size = New System.Drawing.Size(13, 13)
        Me._S_OutputNo_10.TabIndex = 163
        '
        '_CB_OutNo_11
        '
        Me._CB_OutNo_11.BackColor = System.Drawing.SystemColors.Control
        Me._CB_OutNo_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._CB_OutNo_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_OutNo.SetIndex(Me._CB_OutNo_11, CType(11, Short))
        Me._CB_OutNo_11.Location = New System.Drawing.Point(72, 76)
        Me._CB_OutNo_11.Name = "_CB_OutNo_11"
        Me._CB_OutNo_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CB_OutNo_11.Size = New System.Drawing.Size(52, 22)
        Me._CB_OutNo_11.TabIndex = 164
        Me._CB_OutNo_11.Text = "OUT12"
        Me._CB_OutNo_11.UseVisualStyleBackColor = False
        '
        '_S_OutputNo_11
        '
        Me._S_OutputNo_11.BackColor = System.Drawing.Color.Lime
        Me._S_OutputNo_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_OutputNo_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_OutputNo_11.ForeColor = System.Drawing.Color.Black
        Me.S_OutputNo.SetIndex(Me._S_OutputNo_11, CType(11, Short))
        Me._S_OutputNo_11.Location = New System.Drawing.Point(92, 60)
        Me._S_OutputNo_11.Name = "_S_OutputNo_11"
        Me._S_OutputNo_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_OutputNo_11.Size = New System.Drawing.Size(13, 13)
        Me._S_OutputNo_11.TabIndex = 165
        '
        '_CB_OutNo_12
        '
        Me._CB_OutNo_12.BackColor = System.Drawing.SystemColors.Control
        Me._CB_OutNo_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._CB_OutNo_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_OutNo.SetIndex(Me._CB_OutNo_12, CType(12, Short))
        Me._CB_OutNo_12.Location = New System.Drawing.Point(132, 76)
        Me._CB_OutNo_12.Name = "_CB_OutNo_12"
        Me._CB_OutNo_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CB_OutNo_12.Size = New System.Drawing.Size(52, 22)
        Me._CB_OutNo_12.TabIndex = 166
        Me._CB_OutNo_12.Text = "OUT13"
        Me._CB_OutNo_12.UseVisualStyleBackColor = False
        '
        '_S_OutputNo_12
        '
        Me._S_OutputNo_12.BackColor = System.Drawing.Color.Lime
        Me._S_OutputNo_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_OutputNo_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_OutputNo_12.ForeColor = System.Drawing.Color.Black
        Me.S_OutputNo.SetIndex(Me._S_OutputNo_12, CType(12, Short))
        Me._S_OutputNo_12.Location = New System.Drawing.Point(152, 60)
        Me._S_OutputNo_12.Name = "_S_OutputNo_12"
        Me._S_OutputNo_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_OutputNo_12.Size = New System.Drawing.Size(13, 13)
        Me._S_OutputNo_12.TabIndex = 167
        '
        '_CB_OutNo_13
        '
        Me._CB_OutNo_13.BackColor = System.Drawing.SystemColors.Control
        Me._CB_OutNo_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._CB_OutNo_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_OutNo.SetIndex(Me._CB_OutNo_13, CType(13, Short))
        Me._CB_OutNo_13.Location = New System.Drawing.Point(192, 76)
        Me._CB_OutNo_13.Name = "_CB_OutNo_13"
        Me._CB_OutNo_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CB_OutNo_13.Size = New System.Drawing.Size(52, 22)
        Me._CB_OutNo_13.TabIndex = 168
        Me._CB_OutNo_13.Text = "OUT14"
        Me._CB_OutNo_13.UseVisualStyleBackColor = False
        '
        '_S_OutputNo_13
        '
        Me._S_OutputNo_13.BackColor = System.Drawing.Color.Lime
        Me._S_OutputNo_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_OutputNo_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_OutputNo_13.ForeColor = System.Drawing.Color.Black
        Me.S_OutputNo.SetIndex(Me._S_OutputNo_13, CType(13, Short))
        Me._S_OutputNo_13.Location = New System.Drawing.Point(212, 60)
        Me._S_OutputNo_13.Name = "_S_OutputNo_13"
        Me._S_OutputNo_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_OutputNo_13.Size = New System.Drawing.Size(13, 13)
        Me._S_OutputNo_13.TabIndex = 169
        '
        '_CB_OutNo_14
        '
        Me._CB_OutNo_14.BackColor = System.Drawing.SystemColors.Control
        Me._CB_OutNo_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._CB_OutNo_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_OutNo.SetIndex(Me._CB_OutNo_14, CType(14, Short))
        Me._CB_OutNo_14.Location = New System.Drawing.Point(252, 76)
        Me._CB_OutNo_14.Name = "_CB_OutNo_14"
        Me._CB_OutNo_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CB_OutNo_14.Size = New System.Drawing.Size(52, 22)
        Me._CB_OutNo_14.TabIndex = 170
        Me._CB_OutNo_14.Text = "OUT15"
        Me._CB_OutNo_14.UseVisualStyleBackColor = False
        '
        '_S_OutputNo_14
        '
        Me._S_OutputNo_14.BackColor = System.Drawing.Color.Lime
        Me._S_OutputNo_14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_OutputNo_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_OutputNo_14.ForeColor = System.Drawing.Color.Black
        Me.S_OutputNo.SetIndex(Me._S_OutputNo_14, CType(14, Short))
        Me._S_OutputNo_14.Location = New System.Drawing.Point(272, 60)
        Me._S_OutputNo_14.Name = "_S_OutputNo_14"
        Me._S_OutputNo_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_OutputNo_14.Size = New System.Drawing.Size(13, 13)
        Me._S_OutputNo_14.TabIndex = 171
        '
        '_CB_OutNo_15
        '
        Me._CB_OutNo_15.BackColor = System.Drawing.SystemColors.Control
        Me._CB_OutNo_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._CB_OutNo_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_OutNo.SetIndex(Me._CB_OutNo_15, CType(15, Short))
        Me._CB_OutNo_15.Location = New System.Drawing.Point(312, 76)
        Me._CB_OutNo_15.Name = "_CB_OutNo_15"
        Me._CB_OutNo_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CB_OutNo_15.Size = New System.Drawing.Size(52, 22)
        Me._CB_OutNo_15.TabIndex = 172
        Me._CB_OutNo_15.Text = "OUT16"
        Me._CB_OutNo_15.UseVisualStyleBackColor = False
        '
        '_S_OutputNo_15
        '
        Me._S_OutputNo_15.BackColor = System.Drawing.Color.Lime
        Me._S_OutputNo_15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_OutputNo_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_OutputNo_15.ForeColor = System.Drawing.Color.Black
        Me.S_OutputNo.SetIndex(Me._S_OutputNo_15, CType(15, Short))
        Me._S_OutputNo_15.Location = New System.Drawing.Point(332, 60)
        Me._S_OutputNo_15.Name = "_S_OutputNo_15"
        Me._S_OutputNo_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_OutputNo_15.Size = New System.Drawing.Size(13, 13)
        Me._S_OutputNo_15.TabIndex = 173
        '
        '_CB_OutNo_16
        '
        Me._CB_OutNo_16.BackColor = System.Drawing.SystemColors.Control
        Me._CB_OutNo_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._CB_OutNo_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_OutNo.SetIndex(Me._CB_OutNo_16, CType(16, Short))
        Me._CB_OutNo_16.Location = New System.Drawing.Point(372, 76)
        Me._CB_OutNo_16.Name = "_CB_OutNo_16"
        Me._CB_OutNo_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CB_OutNo_16.Size = New System.Drawing.Size(52, 22)
        Me._CB_OutNo_16.TabIndex = 174
        Me._CB_OutNo_16.Text = "OUT17"
        Me._CB_OutNo_16.UseVisualStyleBackColor = False
        '
        '_S_OutputNo_16
        '
        Me._S_OutputNo_16.BackColor = System.Drawing.Color.Lime
        Me._S_OutputNo_16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_OutputNo_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_OutputNo_16.ForeColor = System.Drawing.Color.Black
        Me.S_OutputNo.SetIndex(Me._S_OutputNo_16, CType(16, Short))
        Me._S_OutputNo_16.Location = New System.Drawing.Point(392, 60)
        Me._S_OutputNo_16.Name = "_S_OutputNo_16"
        Me._S_OutputNo_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_OutputNo_16.Size = New System.Drawing.Size(13, 13)
        Me._S_OutputNo_16.TabIndex = 175
        '
        '_CB_OutNo_17
        '
        Me._CB_OutNo_17.BackColor = System.Drawing.SystemColors.Control
        Me._CB_OutNo_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._CB_OutNo_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_OutNo.SetIndex(Me._CB_OutNo_17, CType(17, Short))
        Me._CB_OutNo_17.Location = New System.Drawing.Point(432, 76)
        Me._CB_OutNo_17.Name = "_CB_OutNo_17"
        Me._CB_OutNo_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CB_OutNo_17.Size = New System.Drawing.Size(52, 22)
        Me._CB_OutNo_17.TabIndex = 176
        Me._CB_OutNo_17.Text = "OUT18"
        Me._CB_OutNo_17.UseVisualStyleBackColor = False
        '
        '_S_OutputNo_17
        '
        Me._S_OutputNo_17.BackColor = System.Drawing.Color.Lime
        Me._S_OutputNo_17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_OutputNo_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_OutputNo_17.ForeColor = System.Drawing.Color.Black
        Me.S_OutputNo.SetIndex(Me._S_OutputNo_17, CType(17, Short))
        Me._S_OutputNo_17.Location = New System.Drawing.Point(452, 60)
        Me._S_OutputNo_17.Name = "_S_OutputNo_17"
        Me._S_OutputNo_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_OutputNo_17.Size = New System.Drawing.Size(13, 13)
        Me._S_OutputNo_17.TabIndex = 177
        '
        '_CB_OutNo_18
        '
        Me._CB_OutNo_18.BackColor = System.Drawing.SystemColors.Control
        Me._CB_OutNo_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._CB_OutNo_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_OutNo.SetIndex(Me._CB_OutNo_18, CType(18, Short))
        Me._CB_OutNo_18.Location = New System.Drawing.Point(492, 76)
        Me._CB_OutNo_18.Name = "_CB_OutNo_18"
        Me._CB_OutNo_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CB_OutNo_18.Size = New System.Drawing.Size(52, 22)
        Me._CB_OutNo_18.TabIndex = 178
        Me._CB_OutNo_18.Text = "OUT19"
        Me._CB_OutNo_18.UseVisualStyleBackColor = False
        '
        '_S_OutputNo_18
        '
        Me._S_OutputNo_18.BackColor = System.Drawing.Color.Lime
        Me._S_OutputNo_18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_OutputNo_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_OutputNo_18.ForeColor = System.Drawing.Color.Black
        Me.S_OutputNo.SetIndex(Me._S_OutputNo_18, CType(18, Short))
        Me._S_OutputNo_18.Location = New System.Drawing.Point(512, 60)
        Me._S_OutputNo_18.Name = "_S_OutputNo_18"
        Me._S_OutputNo_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_OutputNo_18.Size = New System.Drawing.Size(13, 13)
        Me._S_OutputNo_18.TabIndex = 179
        '
        '_CB_OutNo_19
        '
        Me._CB_OutNo_19.BackColor = System.Drawing.SystemColors.Control
        Me._CB_OutNo_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._CB_OutNo_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_OutNo.SetIndex(Me._CB_OutNo_19, CType(19, Short))
        Me._CB_OutNo_19.Location = New System.Drawing.Point(552, 76)
        Me._CB_OutNo_19.Name = "_CB_OutNo_19"
        Me._CB_OutNo_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CB_OutNo_19.Size = New System.Drawing.Size(52, 22)
        Me._CB_OutNo_19.TabIndex = 180
        Me._CB_OutNo_19.Text = "OUT20"
        Me._CB_OutNo_19.UseVisualStyleBackColor = False
        '
        '_S_OutputNo_19
        '
        Me._S_OutputNo_19.BackColor = System.Drawing.Color.Lime
        Me._S_OutputNo_19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._S_OutputNo_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._S_OutputNo_19.ForeColor = System.Drawing.Color.Black
        Me.S_OutputNo.SetIndex(Me._S_OutputNo_19, CType(19, Short))
        Me._S_OutputNo_19.Location = New System.Drawing.Point(572, 60)
        Me._S_OutputNo_19.Name = "_S_OutputNo_19"
        Me._S_OutputNo_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._S_OutputNo_19.Size = New System.Drawing.Size(13, 13)
        Me._S_OutputNo_19.TabIndex = 181
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(12, 110)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(240, 16)
        Me.Label15.TabIndex = 182
        Me.Label15.Text = "点击OUT按钮切换对应输出"
        '
        'CommandOn
        '
        Me.CommandOn.BackColor = System.Drawing.SystemColors.Control
        Me.CommandOn.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandOn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandOn.Location = New System.Drawing.Point(420, 104)
        Me.CommandOn.Name = "CommandOn"
        Me.CommandOn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandOn.Size = New System.Drawing.Size(80, 24)
        Me.CommandOn.TabIndex = 183
        Me.CommandOn.Text = "全部打开"
        Me.CommandOn.UseVisualStyleBackColor = False
        '
        'CmdOFF
        '
        Me.CmdOFF.BackColor = System.Drawing.SystemColors.Control
        Me.CmdOFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdOFF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdOFF.Location = New System.Drawing.Point(508, 104)
        Me.CmdOFF.Name = "CmdOFF"
        Me.CmdOFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdOFF.Size = New System.Drawing.Size(80, 24)
        Me.CmdOFF.TabIndex = 184
        Me.CmdOFF.Text = "全部关闭"
        Me.CmdOFF.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(620, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(76, 16)
        Me.Label12.TabIndex = 185
        Me.Label12.Text = "输出口(hex)"
        '
        'TextOutState
        '
        Me.TextOutState.AcceptsReturn = True
        Me.TextOutState.BackColor = System.Drawing.SystemColors.Window
        Me.TextOutState.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextOutState.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextOutState.Location = New System.Drawing.Point(620, 34)
        Me.TextOutState.MaxLength = 0
        Me.TextOutState.Name = "TextOutState"
        Me.TextOutState.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextOutState.Size = New System.Drawing.Size(76, 18)
        Me.TextOutState.TabIndex = 186
        Me.TextOutState.Text = "0"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.Label13)
        Me.Frame5.Controls.Add(Me._Command_SEVON_0)
        Me.Frame5.Controls.Add(Me._Command_SEVON_1)
        Me.Frame5.Controls.Add(Me.Label14)
        Me.Frame5.Controls.Add(Me._Command_CMP_0)
        Me.Frame5.Controls.Add(Me._Command_CMP_1)
        Me.Frame5.Controls.Add(Me.CommandERC)
        Me.Frame5.Controls.Add(Me._TextOption_2)
        Me.Frame5.Controls.Add(Me.CommandWop)
        Me.Frame5.Controls.Add(Me.TextSetOut)
        Me.Frame5.Controls.Add(Me.CommandInOutport)
        Me.Frame5.ForeColor = System.Drawing.Color.Blue
        Me.Frame5.Location = New System.Drawing.Point(8, 340)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(704, 56)
        Me.Frame5.TabIndex = 187
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "输出控制"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(12, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(90, 16)
        Me.Label13.TabIndex = 188
        Me.Label13.Text = "伺服使能SEVON"
        '
        '_Command_SEVON_0
        '
        Me._Command_SEVON_0.BackColor = System.Drawing.SystemColors.Control
        Me._Command_SEVON_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command_SEVON_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command_SEVON.SetIndex(Me._Command_SEVON_0, CType(0, Short))
        Me._Command_SEVON_0.Location = New System.Drawing.Point(104, 18)
        Me._Command_SEVON_0.Name = "_Command_SEVON_0"
        Me._Command_SEVON_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command_SEVON_0.Size = New System.Drawing.Size(48, 24)
        Me._Command_SEVON_0.TabIndex = 189
        Me._Command_SEVON_0.Text = "置0"
        Me._Command_SEVON_0.UseVisualStyleBackColor = False
        '
        '_Command_SEVON_1
        '
        Me._Command_SEVON_1.BackColor = System.Drawing.SystemColors.Control
        Me._Command_SEVON_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command_SEVON_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command_SEVON.SetIndex(Me._Command_SEVON_1, CType(1, Short))
        Me._Command_SEVON_1.Location = New System.Drawing.Point(156, 18)
        Me._Command_SEVON_1.Name = "_Command_SEVON_1"
        Me._Command_SEVON_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command_SEVON_1.Size = New System.Drawing.Size(48, 24)
        Me._Command_SEVON_1.TabIndex = 190
        Me._Command_SEVON_1.Text = "置1"
        Me._Command_SEVON_1.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(220, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(78, 16)
        Me.Label14.TabIndex = 191
        Me.Label14.Text = "比较输出CMP"
        '
        '_Command_CMP_0
        '
        Me._Command_CMP_0.BackColor = System.Drawing.SystemColors.Control
        Me._Command_CMP_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command_CMP_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command_CMP.SetIndex(Me._Command_CMP_0, CType(0, Short))
        Me._Command_CMP_0.Location = New System.Drawing.Point(300, 18)
        Me._Command_CMP_0.Name = "_Command_CMP_0"
        Me._Command_CMP_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command_CMP_0.Size = New System.Drawing.Size(48, 24)
        Me._Command_CMP_0.TabIndex = 192
        Me._Command_CMP_0.Text = "置0"
        Me._Command_CMP_0.UseVisualStyleBackColor = False
        '
        '_Command_CMP_1
        '
        Me._Command_CMP_1.BackColor = System.Drawing.SystemColors.Control
        Me._Command_CMP_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command_CMP_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command_CMP.SetIndex(Me._Command_CMP_1, CType(1, Short))
        Me._Command_CMP_1.Location = New System.Drawing.Point(352, 18)
        Me._Command_CMP_1.Name = "_Command_CMP_1"
        Me._Command_CMP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command_CMP_1.Size = New System.Drawing.Size(48, 24)
        Me._Command_CMP_1.TabIndex = 193
        Me._Command_CMP_1.Text = "置1"
        Me._Command_CMP_1.UseVisualStyleBackColor = False
        '
        'CommandERC
        '
        Me.CommandERC.BackColor = System.Drawing.SystemColors.Control
        Me.CommandERC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandERC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandERC.Location = New System.Drawing.Point(420, 18)
        Me.CommandERC.Name = "CommandERC"
        Me.CommandERC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandERC.Size = New System.Drawing.Size(72, 24)
        Me.CommandERC.TabIndex = 194
        Me.CommandERC.Text = "ERC切换"
        Me.CommandERC.UseVisualStyleBackColor = False
        '
        '_TextOption_2
        '
        Me._TextOption_2.AcceptsReturn = True
        Me._TextOption_2.BackColor = System.Drawing.SystemColors.Window
        Me._TextOption_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._TextOption_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextOption.SetIndex(Me._TextOption_2, CType(2, Short))
        Me._TextOption_2.Location = New System.Drawing.Point(510, 21)
        Me._TextOption_2.MaxLength = 0
        Me._TextOption_2.Name = "_TextOption_2"
        Me._TextOption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._TextOption_2.Size = New System.Drawing.Size(60, 18)
        Me._TextOption_2.TabIndex = 195
        Me._TextOption_2.Text = "0"
        '
        'CommandWop
        '
        Me.CommandWop.BackColor = System.Drawing.SystemColors.Control
        Me.CommandWop.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandWop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandWop.Location = New System.Drawing.Point(576, 18)
        Me.CommandWop.Name = "CommandWop"
        Me.CommandWop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandWop.Size = New System.Drawing.Size(100, 24)
        Me.CommandWop.TabIndex = 196
        Me.CommandWop.Text = "写OTPW(hex)"
        Me.CommandWop.UseVisualStyleBackColor = False
        '
        'TextSetOut
        '
        Me.TextSetOut.AcceptsReturn = True
        Me.TextSetOut.BackColor = System.Drawing.SystemColors.Window
        Me.TextSetOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextSetOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextSetOut.Location = New System.Drawing.Point(600, 60)
        Me.TextSetOut.MaxLength = 0
        Me.TextSetOut.Name = "TextSetOut"
        Me.TextSetOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextSetOut.Size = New System.Drawing.Size(60, 18)
        Me.TextSetOut.TabIndex = 197
        Me.TextSetOut.Text = "0"
        Me.TextSetOut.Visible = False
        '
        'CommandInOutport
        '
        Me.CommandInOutport.BackColor = System.Drawing.SystemColors.Control
        Me.CommandInOutport.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandInOutport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandInOutport.Location = New System.Drawing.Point(520, 60)
        Me.CommandInOutport.Name = "CommandInOutport"
        Me.CommandInOutport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandInOutport.Size = New System.Drawing.Size(72, 24)
        Me.CommandInOutport.TabIndex = 198
        Me.CommandInOutport.Text = "读写端口"
        Me.CommandInOutport.UseVisualStyleBackColor = False
        Me.CommandInOutport.Visible = False
        '
        'IoFormControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(720, 404)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame5)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.Name = "IoFormControl"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "I/O检测"
        Me.Frame1.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        CType(Me.CB_OutNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Command_CMP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Command_SEVON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S_ALM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S_cmp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S_ERC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S_EXPM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S_EXPP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S_INDEX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S_INP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S_InputNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S_LTC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S_NEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S_ORG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S_OutputNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S_PEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S_RDY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S_SD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S_SEVON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextRenv2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
