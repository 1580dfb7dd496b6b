' Loads or saves hardware parameters per axis for axes 0 and 1. Option buttons choose which axis
' to load, check boxes choose which axes to save, and SetHardPara runs after the saves.
Option Strict Off
Option Explicit On
Partial Friend Class ParaForm
	Inherits System.Windows.Forms.Form
	
	' 模块级变量声明
	
	Private Sub CB_LoadHardPara_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CB_LoadHardPara.Click
		Dim Index As Short
		Index = 0
		
		' Covers indices 0 and 1 only.
		Do While Index <= 1
			If OB_LoadHParaAxis(Index).Checked Then
                LoadHardPara(Index)
			End If
			Index = Index + 1
		Loop 
	End Sub
	
	Private Sub CB_SaveHardPara_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CB_SaveHardPara.Click
		Dim Index As Short
		Index = 0
		Do While Index <= 1
			' CheckState 1 is Checked, so indeterminate boxes are skipped.
			If ChB_SaveHParaAxis(Index).CheckState = 1 Then
                SaveHardPara(Index)
			End If
			Index = Index + 1
		Loop 

        ' Runs even when no axis was saved.
        SetHardPara()
	End Sub
	
	Private Sub ParaForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim Index As Short

		Index = 0
        ' Axis 0 loads on open, and its option button is checked to match.
        LoadHardPara(Index)
		
		OB_LoadHParaAxis(0).Checked = True
	End Sub
	
	Private Sub OB_SoftLimatEnable_Click(ByRef Index As Short)

    End Sub
    Private Sub Frame1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Frame1.Enter

    End Sub
End Class
